' Provides a label-template designer form: the user builds a page by dropping or double-clicking
' palette buttons to add movable labels, and draws straight lines with a two-click tool. All
' elements live in one array held in mymiandandata, where slot 0 is never used and each entry
' carries a kind string and an active flag. Mouse handlers add entries, and UpLine repaints every
' active line into a bitmap that it sets as the page background. GetDaYinDemo copies the active
' entries' label state into a packed copy for saving through MyStructure_daochu, and opening a
' file refills the array through MyStructure_daoru before UpDaYinDemo rebuilds the labels.
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Drawing.Printing

''' <summary>
''' Panel4 is the page being designed, Panel3 is the area that centres it, and PngButtonLableLong1
''' to 3 are the pointer, line and eraser tools. PngButtonLableLong4 to 8 are the palette items for
''' fixed text, column value, 1D barcode, 2D barcode and picture.
''' </summary>
Public Class 打印模板
  ''' <summary>
  ''' Elements are stored in data(1) to data(UBound), and every loop in the form starts at 1. An
  ''' entry is never removed while editing; setting onfoo to False hides it from drawing and saving.
  ''' </summary>
  Private mymiandandata As miandandemo                            '面单数据中心
  ''' <summary>
  ''' True between the first and second left click of the line tool, while a rubber-band line
  ''' follows the cursor.
  ''' </summary>
  Private huaxianonfoo As Boolean                                 '画线状态
  ''' <summary>
  ''' The first click of a pending line, in Panel4 coordinates.
  ''' </summary>
  Private huaxianqidian As Point                                  '画线起始点
  Private huaxianzhongdian As Point                               '画线中点
  ''' <summary>
  ''' Path of the current template file. An empty value makes Save ask for a file name instead of
  ''' overwriting.
  ''' </summary>
  Private dakailujing As String                                   '打开的路径
  Private MyStructure_daochu As New SideSingleTemplate.MDExportData   '定义数据结构导出实例
  Private MyStructure_daoru As New SideSingleTemplate.MDImportData    '定义数据结构导入实例
  ''' <summary>
  ''' Palette kind picked for the next drop: 0 means none and 1 to 5 follow the order of
  ''' PngButtonLableLong4 to 8. DragDrop resets it to 0 after each drop inside the page.
  ''' </summary>
  Private kongjiannember As Int64 = 0                             '记录当前拖拽的控件序号
  '------------------------------------------------------
  Private Sub 打印模板_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    '初始化内存区域
    ReDim mymiandandata.data(0)
    '初始化控件
    '启用指针
    PngButtonLableLong1.CBIsJiaodian = True
  End Sub
  '--------------------------------------------------------------------------
  Private Sub 打印模板_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragEnter
    '有打印项移动
    If e.Data.GetDataPresent(GetType(WC_PrintTemplate.PngButtonLableLong)) Then
      ' Only drags that carry a palette button are accepted, so other dragged data shows the
      ' no-drop cursor and never reaches DragDrop.
      e.Effect = DragDropEffects.Copy
    End If
  End Sub
  ''' <summary>
  ''' Creates a new label at the drop point when the drop lands inside Panel4, choosing the kind
  ''' from kongjiannember as set by the palette MouseMove handlers.
  ''' </summary>
  Private Sub 打印模板_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles Me.DragDrop
    '大于panel4 高度 宽度  topleft
    Dim p As Point = New Point(e.X, e.Y)
    ' e.X and e.Y are screen coordinates, so they are first made relative to the form.
    p = Me.PointToClient(p)
    ' Removes the offsets of Panel1, Panel3 and Panel4 so the point becomes a Panel4-local
    ' position. For example, a form point (400, 200) with Panel1.Width 150, Panel3.Left 0 and
    ' Panel4 at (95, 10) gives (155, 190).
    p = New Point(p.X - Panel4.Left - Panel3.Left - Panel1.Width, p.Y - Panel4.Top - Panel3.Top)
    '判断是不是控件
    If p.X >= 0 And p.X <= Panel4.Width And p.Y >= 0 And p.Y <= Panel4.Height Then
      '序号处理
      Select Case kongjiannember
        ' With no palette kind recorded, the drop adds nothing.
        Case Is = 0
        Case Is = 1
          ' Grows the array by one slot and fills the new last slot. The same append pattern is
          ' used by every add path in this form.
          Dim n As Int64 = UBound(mymiandandata.data)
          ReDim Preserve mymiandandata.data(n + 1)
          mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
          mymiandandata.data(n + 1).meleixing = "固定字符"
          mymiandandata.data(n + 1).onfoo = True
          mymiandandata.data(n + 1).mylable.Left = p.X                 '设置位置
          mymiandandata.data(n + 1).mylable.Top = p.Y                  '设置位置
          mymiandandata.data(n + 1).mylable.BackColor = Color.Beige    '设置颜色
          mymiandandata.data(n + 1).mylable.Text = "设置显示固定文字"
          Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
          ' AutoSize is turned off after the label is added, so the label keeps a fixed box that
          ' the user can resize. GetDaYinDemo later reads that box back as mesize.
          mymiandandata.data(n + 1).mylable.AutoSize = False
          ' Gives the label a reference to this form, such as for calling the public
          ' JieShouMouseDown.
          mymiandandata.data(n + 1).mylable.MyObject = Me
        Case Is = 2
          Dim n As Int64 = UBound(mymiandandata.data)
          ReDim Preserve mymiandandata.data(n + 1)
          mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
          mymiandandata.data(n + 1).meleixing = "对应列项"
          mymiandandata.data(n + 1).onfoo = True
          mymiandandata.data(n + 1).mylable.Left = p.X                 '设置位置
          mymiandandata.data(n + 1).mylable.Top = p.Y                  '设置位置
          mymiandandata.data(n + 1).mylable.BackColor = Color.CornflowerBlue '设置颜色
          mymiandandata.data(n + 1).mylable.Text = "设置打印列项名称"
          Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
          mymiandandata.data(n + 1).mylable.AutoSize = False
          mymiandandata.data(n + 1).mylable.MyObject = Me
        Case Is = 3
          Dim n As Int64 = UBound(mymiandandata.data)
          ReDim Preserve mymiandandata.data(n + 1)
          mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
          mymiandandata.data(n + 1).meleixing = "一维条码"
          mymiandandata.data(n + 1).onfoo = True
          mymiandandata.data(n + 1).mylable.Left = p.X                 '设置位置
          mymiandandata.data(n + 1).mylable.Top = p.Y                  '设置位置
          mymiandandata.data(n + 1).mylable.BackColor = Color.Green  '设置颜色
          ' Barcode labels start at 150x50, while the 2D barcode and picture kinds below start at
          ' 100x100.
          mymiandandata.data(n + 1).mylable.Size = New Size(150, 50)
          mymiandandata.data(n + 1).mylable.Text = "设置条码对应列名"
          Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
          mymiandandata.data(n + 1).mylable.AutoSize = False
          mymiandandata.data(n + 1).mylable.MyObject = Me
        Case Is = 4
          Dim n As Int64 = UBound(mymiandandata.data)
          ReDim Preserve mymiandandata.data(n + 1)
          mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
          mymiandandata.data(n + 1).meleixing = "二维条码"
          mymiandandata.data(n + 1).onfoo = True
          mymiandandata.data(n + 1).mylable.Left = p.X                 '设置位置
          mymiandandata.data(n + 1).mylable.Top = p.Y                  '设置位置
          mymiandandata.data(n + 1).mylable.BackColor = Color.Peru   '设置颜色
          mymiandandata.data(n + 1).mylable.Size = New Size(100, 100)
          mymiandandata.data(n + 1).mylable.Text = "设置条码对应列名"
          Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
          mymiandandata.data(n + 1).mylable.AutoSize = False
          mymiandandata.data(n + 1).mylable.MyObject = Me
        Case Is = 5
          Dim n As Int64 = UBound(mymiandandata.data)
          ReDim Preserve mymiandandata.data(n + 1)
          mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
          mymiandandata.data(n + 1).meleixing = "图片"
          mymiandandata.data(n + 1).onfoo = True
          mymiandandata.data(n + 1).mylable.Left = p.X                 '设置位置
          mymiandandata.data(n + 1).mylable.Top = p.Y                  '设置位置
          mymiandandata.data(n + 1).mylable.BackColor = Color.Pink   '设置颜色
          mymiandandata.data(n + 1).mylable.Size = New Size(100, 100)
          mymiandandata.data(n + 1).mylable.Text = "设置背景图片"
          Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
          mymiandandata.data(n + 1).mylable.AutoSize = False
          mymiandandata.data(n + 1).mylable.MyObject = Me
      End Select
      ' Clears the kind so that a later drop without a fresh palette move adds nothing.
      kongjiannember = 0
    End If
  End Sub
  '---------------------------------------------------------------------------
#Region "固定字符 字段"
  ''' <summary>
  ''' DoDragDrop blocks until the drag ends, so a drop during it uses the kind stored by an earlier
  ''' move over this button. The assignment after it sets the kind to fixed text for the next drag
  ''' and for drops while hovering. The four handlers below follow the same pattern with kinds 2 to
  ''' 5.
  ''' </summary>
  Private Sub PngButtonLableLong4_PngButtonLable_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PngButtonLableLong4.PngButtonLable_MouseMove
    If e.Button = MouseButtons.Left Then
      '执行拖拽
      PngButtonLableLong4.DoDragDrop(PngButtonLableLong4, DragDropEffects.Copy Or DragDropEffects.Move)
    End If
    '序号处理
    kongjiannember = 1
  End Sub
#End Region
#Region "对应列项 字段"
  ''' <summary>
  ''' Palette move handler for the column-value kind; it records kind 2 after any drag it starts.
  ''' </summary>
  Private Sub PngButtonLableLong5_PngButtonLable_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PngButtonLableLong5.PngButtonLable_MouseMove
    If e.Button = MouseButtons.Left Then
      '执行拖拽
      PngButtonLableLong5.DoDragDrop(PngButtonLableLong5, DragDropEffects.Copy Or DragDropEffects.Move)
    End If
    '序号处理
    kongjiannember = 2
  End Sub
#End Region
#Region "一维条码 字段"
  ''' <summary>
  ''' Palette move handler for the 1D barcode kind; it records kind 3.
  ''' </summary>
  Private Sub PngButtonLableLong6_PngButtonLable_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PngButtonLableLong6.PngButtonLable_MouseMove
    If e.Button = MouseButtons.Left Then
      '执行拖拽
      PngButtonLableLong6.DoDragDrop(PngButtonLableLong6, DragDropEffects.Copy Or DragDropEffects.Move)
    End If
    '序号处理
    kongjiannember = 3
  End Sub
#End Region
#Region "二维条码 字段"
  ''' <summary>
  ''' Palette move handler for the 2D barcode kind; it records kind 4.
  ''' </summary>
  Private Sub PngButtonLableLong7_PngButtonLable_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PngButtonLableLong7.PngButtonLable_MouseMove
    If e.Button = MouseButtons.Left Then
      '执行拖拽
      PngButtonLableLong7.DoDragDrop(PngButtonLableLong7, DragDropEffects.Copy Or DragDropEffects.Move)
    End If
    '序号处理
    kongjiannember = 4
  End Sub
#End Region
#Region "图片 字段"
  ''' <summary>
  ''' Palette move handler for the picture kind; it records kind 5.
  ''' </summary>
  Private Sub PngButtonLableLong8_PngButtonLable_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PngButtonLableLong8.PngButtonLable_MouseMove
    If e.Button = MouseButtons.Left Then
      '执行拖拽
      PngButtonLableLong8.DoDragDrop(PngButtonLableLong8, DragDropEffects.Copy Or DragDropEffects.Move)
    End If
    '序号处理
    kongjiannember = 5
  End Sub
#End Region
  ''' <summary>
  ''' Re-centres the page whenever its container changes size.
  ''' </summary>
  Private Sub Panel3_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel3.Resize
    '位置移动
    mobanweizhi()
  End Sub
  '---------------------------------------------------------------------------------------------
#Region "底图许可 字段"
  ''' <summary>
  ''' Shows the cursor position in page pixels and repaints the overlay on every move. The repaint
  ''' is what makes the rubber-band line and the red hover highlight follow the mouse.
  ''' </summary>
  Private Sub Panel4_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseMove
    '鼠标移动显示位置
    Label3.Text = "(" & e.X.ToString & "," & e.Y.ToString & ")"
    '画线条
    UpLine(e.Location)
  End Sub
  ''' <summary>
  ''' Page size changes, from loading, resetting or the property grid, also re-centre the page.
  ''' </summary>
  Private Sub Panel4_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel4.Resize
    '移动位置
    mobanweizhi()
  End Sub
  '-----------------------------------------------------
  Private Sub mobanweizhi()
    ' Centres the page horizontally. For example, with Panel3.Width 500 and Panel4.Width 310 the
    ' result is 95; a page wider than its container gets a negative Left.
    Panel4.Left = (Panel3.Width - Panel4.Width) / 2
    ' Vertical centring is clamped, so a page taller than its container starts at the top. For
    ' example, Panel3.Height 300 and Panel4.Height 360 give -30, so Top becomes 0.
    If (Panel3.Height - Panel4.Height) / 2 > 0 Then
      Panel4.Top = (Panel3.Height - Panel4.Height) / 2
    Else
      Panel4.Top = 0
    End If
    ' Keeps Label4 20 pixels below the page's bottom edge.
    Label4.Top = Panel4.Top + Panel4.Height + 20
  End Sub
#End Region
  '--------------------------------------------------------------------------------------------
  Private Sub Panel4_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel4.MouseDown
    '显示属性
    PropertyGrid1.SelectedObject = Panel4
    '直线
    If PngButtonLableLong2.CBIsJiaodian Then
      '判断是不是第一次点击鼠标
      If e.Button = Windows.Forms.MouseButtons.Left Then
        ' Starts a line on the first left click; the line is committed on a later left click.
        If huaxianonfoo = False Then
          '第一次点击
          huaxianonfoo = True
          huaxianqidian = e.Location
        Else
          ' A second click on the same point is ignored and the line stays pending. This also
          ' keeps stored lines from having zero length, which the distance test in UpLine and
          ' DeleteLine divides by.
          If huaxianqidian <> e.Location Then
            '开始画单线
            '加新数据
            Dim n As Int64 = UBound(mymiandandata.data)
            ' Line entries get no label; only qidian and zhongdian describe them. Saving and
            ' reloading depend on that.
            ReDim Preserve mymiandandata.data(n + 1)
            mymiandandata.data(n + 1).meleixing = "线条"
            mymiandandata.data(n + 1).onfoo = True
            mymiandandata.data(n + 1).qidian = huaxianqidian
            mymiandandata.data(n + 1).zhongdian = e.Location
            huaxianonfoo = False
          End If
        End If
      ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
        '清除鼠标审查
        If huaxianonfoo = True Then
          ' A right click cancels the pending line without storing it.
          huaxianonfoo = False
        End If
      End If
    End If
    '删除线条
    If PngButtonLableLong3.CBIsJiaodian Then
      ' The eraser works on the same click position, independent of the line tool, because the
      ' tool buttons keep only one tool selected.
      DeleteLine(e.Location)
    End If
  End Sub
  ''' <summary>
  ''' Public entry point that shows a given label in the property grid, the same way clicking the
  ''' bare page shows Panel4.
  ''' </summary>
  Public Sub JieShouMouseDown(ByVal mylabel As System.Windows.Forms.Label)
    PropertyGrid1.SelectedObject = mylabel
  End Sub
  '--------------------------------------------------------------------------------------------
  Private Sub UpLine(ByVal weizhi As Point)
    '重绘线条
    Try
      ' Builds a fresh overlay the size of the page on each call, so any line that is no longer
      ' active simply disappears. If Panel4 has a zero width or height, the Bitmap constructor
      ' throws and the Catch below leaves the old background in place.
      Dim myimage As New Bitmap(Panel4.Width, Panel4.Height)
      Dim g As Graphics = Graphics.FromImage(myimage)
      Dim zujian_zongshu As Int64 = UBound(mymiandandata.data)
      '情况1 已有画笔
      For i As Int64 = 1 To zujian_zongshu
        ' First pass draws every active stored line in black.
        If mymiandandata.data(i).onfoo And mymiandandata.data(i).meleixing = "线条" Then
          Dim p As Pen = New Pen(Color.Black)
          g.DrawLine(p, mymiandandata.data(i).qidian, mymiandandata.data(i).zhongdian)
          p.Dispose()
        End If
      Next
      '情况2 鼠标画笔
      If huaxianonfoo Then
        Dim p As Pen = New Pen(Color.Black)
        g.DrawLine(p, huaxianqidian, weizhi)
        p.Dispose()
      End If
      '情况3橡皮擦
      For i As Int64 = 1 To zujian_zongshu
        ' Third pass draws, in red, the first active line within 2 pixels of the cursor, whichever
        ' tool is selected. This previews which line the eraser would remove.
        If mymiandandata.data(i).onfoo And mymiandandata.data(i).meleixing = "线条" Then
          '橡皮差开始无效
          '计算是否碰到线条
          '(x2  -  x1)*(y  -  y1)  -  (y2  -  y1)*(x  -  x1)
          'd  =  -------------------------------------
          '            sqrt[  (x2  -  x1)*(x2  -  x1)  +  (y2  -  y1)*(y2  -  y1)]
          'x  =  A点x座标
          'y  =  A点y座标
          'x1  =  B点x座标
          'y1  =  B点y座表
          'x2  =  C点x座标
          'y2  =  C点y座标
          'd  =  A点到B点的距离(A点到BC线的距离)
          Dim ww_X As Double = weizhi.X
          Dim ww_Y As Double = weizhi.Y
          Dim ww1_x As Double = mymiandandata.data(i).qidian.X
          Dim ww1_y As Double = mymiandandata.data(i).qidian.Y
          Dim ww2_x As Double = mymiandandata.data(i).zhongdian.X
          Dim ww2_y As Double = mymiandandata.data(i).zhongdian.Y
          ' Signed distance from the cursor to the infinite line through both endpoints, which is
          ' the cross product divided by the segment length. For the line (0,0)-(10,0) and the
          ' cursor at (5,3), the result is 30/10 = 3, so there is no hit; (5,2) gives 2, which is
          ' a hit. Because the whole line is used, (50,1) also gives 1.
          Dim ddd As Double = ((ww2_x - ww1_x) * (ww_Y - ww1_y) - (ww2_y - ww1_y) * (ww_X - ww1_x)) / (Math.Sqrt(((ww2_x - ww1_x) ^ 2 + (ww2_y - ww1_y) ^ 2)))
          If Math.Abs(ddd) <= 2 Then
            Dim myredp As Pen = New Pen(Color.Red)
            g.DrawLine(myredp, mymiandandata.data(i).qidian, mymiandandata.data(i).zhongdian)
            myredp.Dispose()
            ' Only one line is highlighted even if several are within 2 pixels; the earliest in
            ' the array wins.
            Exit For
          End If
        End If
      Next
      ' Disposed before the bitmap is assigned, so nothing further is drawn on the new background.
      g.Dispose()
      '加载背景
      ' The page keeps only the newest overlay, so the one it replaces is freed.
      Dim oldimage As Image = Panel4.BackgroundImage
      Panel4.BackgroundImage = myimage
      If oldimage IsNot Nothing Then oldimage.Dispose()
    Catch ex As Exception

    End Try
  End Sub
  '删除线条
  Private Sub DeleteLine(ByVal weizhi As Point)
    '情况3橡皮擦
    Dim zujian_zongshu As Int64 = UBound(mymiandandata.data)
    For i As Int64 = 1 To zujian_zongshu
      If mymiandandata.data(i).onfoo And mymiandandata.data(i).meleixing = "线条" Then
        '橡皮差开始无效
        '计算是否碰到线条
        '(x2  -  x1)*(y  -  y1)  -  (y2  -  y1)*(x  -  x1)
        'd  =  -------------------------------------
        '            sqrt[  (x2  -  x1)*(x2  -  x1)  +  (y2  -  y1)*(y2  -  y1)]
        'x  =  A点x座标
        'y  =  A点y座标
        'x1  =  B点x座标
        'y1  =  B点y座表
        'x2  =  C点x座标
        'y2  =  C点y座标
        'd  =  A点到B点的距离(A点到BC线的距离)
        Dim ww_X As Double = weizhi.X
        Dim ww_Y As Double = weizhi.Y
        Dim ww1_x As Double = mymiandandata.data(i).qidian.X
        Dim ww1_y As Double = mymiandandata.data(i).qidian.Y
        Dim ww2_x As Double = mymiandandata.data(i).zhongdian.X
        Dim ww2_y As Double = mymiandandata.data(i).zhongdian.Y
        Dim ddd As Double = ((ww2_x - ww1_x) * (ww_Y - ww1_y) - (ww2_y - ww1_y) * (ww_X - ww1_x)) / (Math.Sqrt(((ww2_x - ww1_x) ^ 2 + (ww2_y - ww1_y) ^ 2)))
        If Math.Abs(ddd) <= 2 Then
          '删除
          mymiandandata.data(i).onfoo = False
          Exit For
        End If
      End If
    Next
  End Sub
  '---------------------------------------------------------------------------------------------
#Region "数据处理"
  ''' <summary>
  ''' Returns a packed copy holding only the active entries and the current page size. As a side
  ''' effect, it copies each label's text, position, size, font or image back into the live entries.
  ''' Any entry whose label is missing or throws while being read is deactivated in the live array
  ''' too.
  ''' </summary>
  Private Function GetDaYinDemo() As miandandemo
    '根据数据创建打印模板
    Dim daoru As miandandemo
    ' Slot 0 of the result is left unused, matching the indexing of the live array.
    ReDim daoru.data(0)
    daoru.mobansize = Panel4.Size
    For i As Int64 = 1 To UBound(mymiandandata.data)
      If mymiandandata.data(i).onfoo Then
        Select Case mymiandandata.data(i).meleixing
          ' Lines carry their geometry already, so they are copied as they are.
          Case Is = "线条"
          Case Is = "固定字符"
            If mymiandandata.data(i).mylable IsNot Nothing Then
              Try
                mymiandandata.data(i).mestr = mymiandandata.data(i).mylable.Text
                mymiandandata.data(i).meweizhi = mymiandandata.data(i).mylable.Location
                mymiandandata.data(i).mesize = mymiandandata.data(i).mylable.Size
                mymiandandata.data(i).mefont = mymiandandata.data(i).mylable.Font
              Catch ex As Exception
                mymiandandata.data(i).onfoo = False
              End Try
            Else
              mymiandandata.data(i).onfoo = False
            End If
          ' Barcode kinds store the label text as the column name in meduiyinglie, not in mestr,
          ' and record no font.
          Case Is = "一维条码"
            If mymiandandata.data(i).mylable IsNot Nothing Then
              Try
                mymiandandata.data(i).meduiyinglie = mymiandandata.data(i).mylable.Text
                mymiandandata.data(i).meweizhi = mymiandandata.data(i).mylable.Location
                mymiandandata.data(i).mesize = mymiandandata.data(i).mylable.Size
              Catch ex As Exception
                mymiandandata.data(i).onfoo = False
              End Try

            Else
              mymiandandata.data(i).onfoo = False
            End If
          Case Is = "二维条码"
            If mymiandandata.data(i).mylable IsNot Nothing Then
              Try
                mymiandandata.data(i).meduiyinglie = mymiandandata.data(i).mylable.Text
                mymiandandata.data(i).meweizhi = mymiandandata.data(i).mylable.Location
                mymiandandata.data(i).mesize = mymiandandata.data(i).mylable.Size
              Catch ex As Exception
                mymiandandata.data(i).onfoo = False
              End Try
            Else
              mymiandandata.data(i).onfoo = False
            End If
          Case Is = "对应列项"
            If mymiandandata.data(i).mylable IsNot Nothing Then
              Try
                mymiandandata.data(i).meduiyinglie = mymiandandata.data(i).mylable.Text
                mymiandandata.data(i).meweizhi = mymiandandata.data(i).mylable.Location
                mymiandandata.data(i).mesize = mymiandandata.data(i).mylable.Size
                mymiandandata.data(i).mefont = mymiandandata.data(i).mylable.Font
              Catch ex As Exception
                mymiandandata.data(i).onfoo = False
              End Try
            Else
              mymiandandata.data(i).onfoo = False
            End If
          ' Pictures keep both the label text and its image. The image may be Nothing here, and
          ' SaveMoBan leaves such entries out.
          Case Is = "图片"
            If mymiandandata.data(i).mylable IsNot Nothing Then
              Try
                mymiandandata.data(i).mestr = mymiandandata.data(i).mylable.Text
                mymiandandata.data(i).meimg = mymiandandata.data(i).mylable.Image
                mymiandandata.data(i).meweizhi = mymiandandata.data(i).mylable.Location
                mymiandandata.data(i).mesize = mymiandandata.data(i).mylable.Size
              Catch ex As Exception
                mymiandandata.data(i).onfoo = False
              End Try
            Else
              mymiandandata.data(i).onfoo = False
            End If
          ' Unknown kinds are deactivated, so they are neither copied nor saved.
          Case Else
            mymiandandata.data(i).onfoo = False
        End Select
        ' Checked again because the branches above may have just cleared onfoo.
        If mymiandandata.data(i).onfoo Then
          Dim n As Int64 = UBound(daoru.data)
          ReDim Preserve daoru.data(n + 1)
          daoru.data(n + 1) = mymiandandata.data(i)
        End If
      End If
    Next
    Return daoru
  End Function
  '------------------------------------------------------------
  Private Sub xinjian()
    ' Resets only after the user confirms in the dialog.
    If querentishi("确认要重置当前模板吗?") Then
      chongzhimoban()      '重置数据
      mobanweizhi()        '移动模板位置
    End If
  End Sub
  ''' <summary>
  ''' Disposes the labels of active entries, which also removes them from Panel4, and then empties
  ''' the array back to its single unused slot. The overlay is then redrawn blank and the page
  ''' returns to its default 310x360 size.
  ''' </summary>
  Private Sub chongzhimoban()
    '重置数据
    For i As Int64 = 1 To UBound(mymiandandata.data)
      If mymiandandata.data(i).onfoo Then
        If mymiandandata.data(i).mylable IsNot Nothing Then
          mymiandandata.data(i).mylable.Dispose()
          mymiandandata.data(i).mylable = Nothing
          mymiandandata.data(i).onfoo = False
        End If
      End If
    Next
    ReDim mymiandandata.data(0)
    huaxianonfoo = False
    ' With the array emptied and no pending line, this repaint leaves the overlay blank.
    UpLine(New Point(0, 0))
    ' Changing the size raises Panel4_Resize, which re-centres the page.
    Panel4.Size = New Size(310, 360)
  End Sub
#End Region
  Private Sub MyComboBox1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

  End Sub
  ''' <summary>
  ''' Rebuilds the on-page labels from the entry fields after a file load. It first sets the page
  ''' size, which re-centres it through Panel4_Resize. A text-based kind gets a label only when its
  ''' text is non-empty, and a picture only when it has an image. An entry without a label stays
  ''' active but is dropped by GetDaYinDemo on the next save.
  ''' </summary>
  Private Sub UpDaYinDemo()
    '加载二极渲染模板
    Try
      Panel4.Size = mymiandandata.mobansize
      For i As Int64 = 1 To UBound(mymiandandata.data)
        If mymiandandata.data(i).onfoo Then
          Select Case mymiandandata.data(i).meleixing
            Case Is = "线条"
            Case Is = "固定字符"
              ' Labels are created and added before their fields are applied, the same order used
              ' by the add paths.
              If mymiandandata.data(i).mestr <> "" Then
                mymiandandata.data(i).mylable = New MyMoveLabel()
                mymiandandata.data(i).mylable.BackColor = Color.Beige
                Panel4.Controls.Add(mymiandandata.data(i).mylable)
                mymiandandata.data(i).mylable.AutoSize = False
                mymiandandata.data(i).mylable.MyObject = Me
                mymiandandata.data(i).mylable.Text = mymiandandata.data(i).mestr
                mymiandandata.data(i).mylable.Location = mymiandandata.data(i).meweizhi
                mymiandandata.data(i).mylable.Size = mymiandandata.data(i).mesize
                mymiandandata.data(i).mylable.Font = mymiandandata.data(i).mefont
              End If
            Case Is = "一维条码"
              If mymiandandata.data(i).meduiyinglie <> "" Then
                mymiandandata.data(i).mylable = New MyMoveLabel()       '创建对象
                mymiandandata.data(i).mylable.BackColor = Color.Green '设置颜色
                Panel4.Controls.Add(mymiandandata.data(i).mylable)
                mymiandandata.data(i).mylable.AutoSize = False
                mymiandandata.data(i).mylable.MyObject = Me
                mymiandandata.data(i).mylable.Text = mymiandandata.data(i).meduiyinglie
                mymiandandata.data(i).mylable.Location = mymiandandata.data(i).meweizhi
                mymiandandata.data(i).mylable.Size = mymiandandata.data(i).mesize
              End If
            Case Is = "二维条码"
              If mymiandandata.data(i).meduiyinglie <> "" Then
                mymiandandata.data(i).mylable = New MyMoveLabel()       '创建对象
                mymiandandata.data(i).mylable.BackColor = Color.Peru '设置颜色
                Panel4.Controls.Add(mymiandandata.data(i).mylable)
                mymiandandata.data(i).mylable.AutoSize = False
                mymiandandata.data(i).mylable.MyObject = Me
                mymiandandata.data(i).mylable.Text = mymiandandata.data(i).meduiyinglie
                mymiandandata.data(i).mylable.Location = mymiandandata.data(i).meweizhi
                mymiandandata.data(i).mylable.Size = mymiandandata.data(i).mesize
              End If
            Case Is = "对应列项"
              If mymiandandata.data(i).meduiyinglie <> "" Then
                mymiandandata.data(i).mylable = New MyMoveLabel()       '创建对象
                mymiandandata.data(i).mylable.BackColor = Color.CornflowerBlue '设置颜色
                Panel4.Controls.Add(mymiandandata.data(i).mylable)
                mymiandandata.data(i).mylable.AutoSize = False
                mymiandandata.data(i).mylable.MyObject = Me
                mymiandandata.data(i).mylable.Text = mymiandandata.data(i).meduiyinglie
                mymiandandata.data(i).mylable.Location = mymiandandata.data(i).meweizhi
                mymiandandata.data(i).mylable.Size = mymiandandata.data(i).mesize
                mymiandandata.data(i).mylable.Font = mymiandandata.data(i).mefont
              End If
            Case Is = "图片"
              If mymiandandata.data(i).meimg IsNot Nothing Then
                mymiandandata.data(i).mylable = New MyMoveLabel()       '创建对象
                mymiandandata.data(i).mylable.BackColor = Color.Pink '设置颜色
                Panel4.Controls.Add(mymiandandata.data(i).mylable)
                mymiandandata.data(i).mylable.AutoSize = False
                mymiandandata.data(i).mylable.MyObject = Me
                mymiandandata.data(i).mylable.Text = mymiandandata.data(i).mestr
                mymiandandata.data(i).mylable.Image = mymiandandata.data(i).meimg
                mymiandandata.data(i).mylable.Location = mymiandandata.data(i).meweizhi
                mymiandandata.data(i).mylable.Size = mymiandandata.data(i).mesize
              End If
            ' Unknown kinds read from a file are deactivated so that nothing else processes them.
            Case Else
              mymiandandata.data(i).onfoo = False
          End Select
        End If
      Next
    Catch ex As Exception
    End Try
    ' Clears any pending line and repaints the loaded lines; the point (0,0) only serves as the
    ' cursor position for this repaint.
    huaxianonfoo = False
    UpLine(New Point(0, 0))
  End Sub
  '------------------------------------------------------------
  Private Sub btnNew_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNew.Click
    ' Clearing the path means the next Save asks for a file name. This happens even when the user
    ' declines the reset.
    xinjian()
    dakailujing = ""
    ToolStripStatusLabel1.Text = dakailujing
  End Sub

  ''' <summary>
  ''' Loads a template: it resets the page, reads the file into MyStructure_daoru, and refills the
  ''' entry array before rebuilding the labels.
  ''' </summary>
  Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
    '打开模板
    Dim dig As New OpenFileDialog
    dig.Filter = "模板文件 (*.ZZL)|*.ZZL"
    dig.FilterIndex = 2
    dig.RestoreDirectory = True
    dig.InitialDirectory = Application.StartupPath() & "\PrintTemplate"
    If dig.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
      dakailujing = dig.FileName
      ToolStripStatusLabel1.Text = dakailujing
      ' Resets before checking that the file exists, so a chosen but missing file still leaves an
      ' empty page with that path shown.
      chongzhimoban()
      If FileTrue(dakailujing) Then
        '加载模板数据
        MyStructure_daoru.IntLoad()
        MyStructure_daoru.InPutData(dakailujing)
        '加载模板大小
        mymiandandata.mobansize = MyStructure_daoru.GetSize()
        '加载数据
        '读取总条数
        Dim zongshu As Int64 = MyStructure_daoru.GetZongShu()
        ' Sizes the array so the loaded entries occupy slots 1 to zongshu, leaving slot 0 unused
        ' as elsewhere. A count of 0 gives an empty template.
        ReDim mymiandandata.data(zongshu)
        For i As Int64 = 1 To zongshu
          ' The fields of slot i are handed to GetOneData together with i. UpDaYinDemo then builds
          ' labels from whatever those fields hold.
          MyStructure_daoru.GetOneData(mymiandandata.data(i).meweizhi, mymiandandata.data(i).mesize, mymiandandata.data(i).mefont, mymiandandata.data(i).meleixing, mymiandandata.data(i).meduiyinglie, mymiandandata.data(i).mestr, mymiandandata.data(i).onfoo, mymiandandata.data(i).qidian, mymiandandata.data(i).zhongdian, mymiandandata.data(i).meimg, i)
        Next
        UpDaYinDemo()
      Else
      End If
    End If
  End Sub

  ''' <summary>
  ''' Overwrites the current file when there is one. Otherwise it asks for a name, and only after a
  ''' confirmed dialog does that name become the current path.
  ''' </summary>
  Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
    '保存模板
    If dakailujing <> "" Then
      SaveMoBan(dakailujing)
    Else
      Dim dakailujing_bendi As String = ""
      Dim mysaveFileDialog_bendi As New SaveFileDialog
      With mysaveFileDialog_bendi
        .RestoreDirectory = True
        .AddExtension = True
        .DefaultExt = "ZZL"
        .Filter = "模板文件(*.ZZL)|*.ZZL"
        .Title = "文件保存到"
        .FileName = "面单打印模板"
        .InitialDirectory = Application.StartupPath & "\PrintTemplate"
        If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
          dakailujing_bendi = .FileName
        Else
          ' Cancelling leaves both the path and the file untouched.
          Exit Sub
        End If
      End With
      dakailujing = dakailujing_bendi
      ToolStripStatusLabel1.Text = dakailujing
      SaveMoBan(dakailujing)

    End If
  End Sub
  ''' <summary>
  ''' Writes the template in this order: the packed copy from GetDaYinDemo, the initialised
  ''' exporter, the page size, one record per kept entry, and finally the file.
  ''' </summary>
  Private Sub SaveMoBan(ByVal FileName As String)
    '保存数据
    Dim savedaoru As miandandemo = GetDaYinDemo()
    ' Reinitialised on each save, so records from a previous save are not carried over.
    MyStructure_daochu.IntLoad()      '数据结构初始化
    MyStructure_daochu.AddSize(savedaoru.mobansize)        '添加模板大小个数据
    For i As Int64 = 1 To UBound(savedaoru.data)
      ' Lines and pictures are handled apart from the label-text kinds because lines have no
      ' label. The text check below would fail on a line's Nothing label.
      If savedaoru.data(i).meleixing = "线条" Or savedaoru.data(i).meleixing = "图片" Then
        If savedaoru.data(i).meleixing = "图片" Then
          ' A picture is written only when its label currently holds an image.
          If savedaoru.data(i).mylable.Image IsNot Nothing Then
            MyStructure_daochu.AddOneData(savedaoru.data(i).meweizhi, _
                                                                savedaoru.data(i).mesize, _
                                                                savedaoru.data(i).mefont, _
                                                                savedaoru.data(i).meleixing, _
                                                                savedaoru.data(i).meduiyinglie, _
                                                                savedaoru.data(i).mestr, _
                                                                savedaoru.data(i).onfoo, _
                                                                savedaoru.data(i).qidian, _
                                                                savedaoru.data(i).zhongdian, _
                                                                savedaoru.data(i).meimg)
          End If
        Else
          MyStructure_daochu.AddOneData(savedaoru.data(i).meweizhi, _
                                                                 savedaoru.data(i).mesize, _
                                                                 savedaoru.data(i).mefont, _
                                                                 savedaoru.data(i).meleixing, _
                                                                 savedaoru.data(i).meduiyinglie, _
                                                                 savedaoru.data(i).mestr, _
                                                                 savedaoru.data(i).onfoo, _
                                                                 savedaoru.data(i).qidian, _
                                                                 savedaoru.data(i).zhongdian, _
                                                                 savedaoru.data(i).meimg)
        End If
      Else
        If savedaoru.data(i).mylable IsNot Nothing Then
          ' Text-based kinds are written only when the label text is non-empty, which matches the
          ' rule UpDaYinDemo uses when loading.
          If savedaoru.data(i).mylable.Text <> "" Then
            MyStructure_daochu.AddOneData(savedaoru.data(i).meweizhi, _
                                          savedaoru.data(i).mesize, _
                                          savedaoru.data(i).mefont, _
                                          savedaoru.data(i).meleixing, _
                                          savedaoru.data(i).meduiyinglie, _
                                          savedaoru.data(i).mestr, _
                                          savedaoru.data(i).onfoo, _
                                          savedaoru.data(i).qidian, _
                                          savedaoru.data(i).zhongdian, _
                                          savedaoru.data(i).meimg)
          End If
        End If
      End If
    Next
    ' A success message is shown only when OutData reports success; on failure nothing is shown.
    If MyStructure_daochu.OutData(FileName) Then
      tishi("保存成功!")
    Else
    End If
  End Sub

  ''' <summary>
  ''' Always asks for a new file and makes it the current path before saving; cancelling changes
  ''' nothing.
  ''' </summary>
  Private Sub btnSaveAs_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveAs.Click
    '另存为
    Dim dakailujing_bendi As String = ""
    Dim mysaveFileDialog_bendi As New SaveFileDialog
    With mysaveFileDialog_bendi
      '最后一次运行目录
      .RestoreDirectory = True
      .AddExtension = True
      .DefaultExt = "ZZL"
      .Filter = "模板文件(*.ZZL)|*.ZZL"
      .Title = "文件保存到"
      .FileName = "面单打印模板"
      .InitialDirectory = Application.StartupPath & "\PrintTemplate"
      If .ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        dakailujing_bendi = .FileName
      Else
        Exit Sub
      End If
    End With
    dakailujing = dakailujing_bendi
    ToolStripStatusLabel1.Text = dakailujing
    SaveMoBan(dakailujing)
  End Sub
  '--------------------------------------------------------------------
  Private Sub PngButtonLableLong1_PngButtonLable_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong1.PngButtonLable_MouseClick
    '启用指针
    PngButtonLableLong1.CBIsJiaodian = True
    ' The three tool buttons behave like radio buttons, so only one tool is active at a time.
    ' Switching to the pointer drops any pending line.
    PngButtonLableLong2.CBIsJiaodian = False
    PngButtonLableLong3.CBIsJiaodian = False
    huaxianonfoo = False
  End Sub
  Private Sub PngButtonLableLong2_PngButtonLable_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong2.PngButtonLable_MouseClick
    '启用直线
    PngButtonLableLong1.CBIsJiaodian = False
    ' Selecting the line tool keeps a pending line, if one exists.
    PngButtonLableLong2.CBIsJiaodian = True
    PngButtonLableLong3.CBIsJiaodian = False
  End Sub
  Private Sub PngButtonLableLong3_PngButtonLable_MouseClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong3.PngButtonLable_MouseClick
    '启用橡皮擦
    PngButtonLableLong1.CBIsJiaodian = False
    PngButtonLableLong2.CBIsJiaodian = False
    PngButtonLableLong3.CBIsJiaodian = True
    ' Switching to the eraser drops any pending line so the rubber band stops drawing.
    huaxianonfoo = False
  End Sub
  '---------------------------------------
  Private Sub PngButtonLableLong4_PngButtonLable_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong4.PngButtonLable_MouseDoubleClick
    '固定字符
    Dim n As Int64 = UBound(mymiandandata.data)
    ReDim Preserve mymiandandata.data(n + 1)
    mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
    mymiandandata.data(n + 1).meleixing = "固定字符"
    mymiandandata.data(n + 1).onfoo = True
    mymiandandata.data(n + 1).mylable.Left = 2                  '设置位置
    mymiandandata.data(n + 1).mylable.Top = 2                   '设置位置
    mymiandandata.data(n + 1).mylable.BackColor = Color.Beige   '设置颜色
    mymiandandata.data(n + 1).mylable.Text = "设置显示固定文字"
    Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
    mymiandandata.data(n + 1).mylable.AutoSize = False
    mymiandandata.data(n + 1).mylable.MyObject = Me
  End Sub
  Private Sub PngButtonLableLong5_PngButtonLable_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong5.PngButtonLable_MouseDoubleClick
    '对应列项
    Dim n As Int64 = UBound(mymiandandata.data)
    ReDim Preserve mymiandandata.data(n + 1)
    mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
    mymiandandata.data(n + 1).meleixing = "对应列项"
    mymiandandata.data(n + 1).onfoo = True
    mymiandandata.data(n + 1).mylable.Left = 2                  '设置位置
    mymiandandata.data(n + 1).mylable.Top = 2                   '设置位置
    mymiandandata.data(n + 1).mylable.BackColor = Color.CornflowerBlue '设置颜色
    mymiandandata.data(n + 1).mylable.Text = "设置打印列项名称"
    Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
    mymiandandata.data(n + 1).mylable.AutoSize = False
    mymiandandata.data(n + 1).mylable.MyObject = Me
  End Sub
  Private Sub PngButtonLableLong6_PngButtonLable_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong6.PngButtonLable_MouseDoubleClick
    '一维条码
    Dim n As Int64 = UBound(mymiandandata.data)
    ReDim Preserve mymiandandata.data(n + 1)
    mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
    mymiandandata.data(n + 1).meleixing = "一维条码"
    mymiandandata.data(n + 1).onfoo = True
    mymiandandata.data(n + 1).mylable.Left = 2                  '设置位置
    mymiandandata.data(n + 1).mylable.Top = 2                   '设置位置
    mymiandandata.data(n + 1).mylable.BackColor = Color.Green '设置颜色
    mymiandandata.data(n + 1).mylable.Size = New Size(150, 50)
    mymiandandata.data(n + 1).mylable.Text = "设置条码对应列名"
    Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
    mymiandandata.data(n + 1).mylable.AutoSize = False
    mymiandandata.data(n + 1).mylable.MyObject = Me
  End Sub
  Private Sub PngButtonLableLong7_PngButtonLable_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong7.PngButtonLable_MouseDoubleClick
    '二维条码
    Dim n As Int64 = UBound(mymiandandata.data)
    ReDim Preserve mymiandandata.data(n + 1)
    mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
    mymiandandata.data(n + 1).meleixing = "二维条码"
    mymiandandata.data(n + 1).onfoo = True
    mymiandandata.data(n + 1).mylable.Left = 2                  '设置位置
    mymiandandata.data(n + 1).mylable.Top = 2                   '设置位置
    mymiandandata.data(n + 1).mylable.BackColor = Color.Peru  '设置颜色
    mymiandandata.data(n + 1).mylable.Size = New Size(100, 100)
    mymiandandata.data(n + 1).mylable.Text = "设置条码对应列名"
    Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
    mymiandandata.data(n + 1).mylable.AutoSize = False
    mymiandandata.data(n + 1).mylable.MyObject = Me
  End Sub
  Private Sub PngButtonLableLong8_PngButtonLable_MouseDoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles PngButtonLableLong8.PngButtonLable_MouseDoubleClick
    '图片
    Dim n As Int64 = UBound(mymiandandata.data)
    ReDim Preserve mymiandandata.data(n + 1)
    mymiandandata.data(n + 1).mylable = New MyMoveLabel()       '创建对象
    mymiandandata.data(n + 1).meleixing = "图片"
    mymiandandata.data(n + 1).onfoo = True
    mymiandandata.data(n + 1).mylable.Left = 2                  '设置位置
    mymiandandata.data(n + 1).mylable.Top = 2                   '设置位置
    mymiandandata.data(n + 1).mylable.BackColor = Color.Pink    '设置颜色
    mymiandandata.data(n + 1).mylable.Size = New Size(100, 100)
    mymiandandata.data(n + 1).mylable.Text = "设置背景图片"
    Panel4.Controls.Add(mymiandandata.data(n + 1).mylable)
    mymiandandata.data(n + 1).mylable.AutoSize = False
    mymiandandata.data(n + 1).mylable.MyObject = Me
  End Sub
  Public Sub New()
    InitializeComponent()
  End Sub
  ''' <summary>
  ''' Shows a modal confirmation and returns True only for OK. Using disposes the dialog afterwards.
  ''' </summary>
  Public Function querentishi(ByVal mystr As String) As Boolean
    Using xiaoxitishi As New 确认提示(mystr, "确认提示")
      If xiaoxitishi.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
        Return True
      Else
        Return False
      End If
    End Using
  End Function
  ''' <summary>
  ''' Shows a modal message and ignores the result; the dialog is disposed when it closes.
  ''' </summary>
  Public Sub tishi(ByVal mystr As String)
    Using xiaoxitishi As New 提示(mystr, "提示")
      xiaoxitishi.ShowDialog()
    End Using
  End Sub
End Class
