''' <summary>
''' A label that the user can drag around its parent with the left mouse button, or resize by
''' dragging its bottom-right corner; a context-menu item clears it and disposes it. Two MouseMove
''' handlers share resizeDir: SetResizeDir_MouseMove sets it from where the pointer sits against a
''' 6-pixel border, and MyMoveLabel_MouseMove moves the label when it is None and resizes it
''' otherwise. MouseDown records the grab point in m_MoveX/m_MoveY, clears both flags and passes the
''' label to MyObject.JieShouMouseDown. MouseUp resets the flags and resizeDir.
''' </summary>
Public Class MyMoveLabel
    Inherits System.Windows.Forms.Label

    '定义变量
    Dim m_bMoveControl As Boolean
    Dim m_bSizeControl As Boolean
    ''' <summary>
    ''' The pointer position in label coordinates. When dragging, it stays at the grab point, so the
    ''' label keeps the same offset under the pointer. When resizing, it is updated after each step,
    ''' so each move adds only the new delta.
    ''' </summary>
    Dim m_MoveX As Int16
    Dim m_MoveY As Int16
    Dim m_SizeY As Int16
    Dim item As ToolStripMenuItem
    Dim MyContextMenuStrip As New ContextMenuStrip
    ''' <summary>
    ''' This is late-bound, so it must expose JieShouMouseDown taking the label. If it is Nothing or
    ''' lacks that method, the exception is swallowed below and dragging still works.
    ''' </summary>
    Public MyObject As Object

    Private Sub MyMoveLabel_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        '如果按下的是鼠标左键
        '那么设置可以移动控件
        If e.Button = Windows.Forms.MouseButtons.Left Then
            m_MoveX = e.X
            m_MoveY = e.Y
            m_bMoveControl = False
            m_bSizeControl = False
            '将所选择控件置于最前面
            Me.BringToFront()
        End If
        Try
            Me.Focus()
            MyObject.JieShouMouseDown(Me)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub MyMoveLabel_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        '判断目标是否移动
        '如果不是按下鼠标左键时候移动鼠标，则不执行下面的程序
        If Me.resizeDir = ResizeDirection.None Then
            ' Once this is set, the resize branch is blocked because it needs Not m_bMoveControl.
            ' It stays blocked until the next MouseDown or MouseUp clears the flag.
            m_bMoveControl = True
            Dim currentPos As Point
            currentPos = New Point()
            If e.Button = Windows.Forms.MouseButtons.Left And m_bMoveControl And Not m_bSizeControl Then

                ' Suppose the label is at X=100 and was grabbed at e.X=20. If the pointer reaches
                ' e.X=25, then 100+25-20 gives a new X of 105, so the label follows the pointer by
                ' 5.
                currentPos.X = CType(sender, Control).Location.X + e.X - m_MoveX
                currentPos.Y = CType(sender, Control).Location.Y + e.Y - m_MoveY
                '移动控件
                CType(sender, Control).Location = currentPos
            End If
        Else
            '剪切动作
            m_bSizeControl = True
            If e.Button = Windows.Forms.MouseButtons.Left And Not m_bMoveControl And m_bSizeControl Then


                Dim newControlSize As New Size
                ' Suppose the width is 130, the last X is 125 and the pointer is now at 128. The
                ' new width is 133. A result of 10 or less keeps the old width, and the height
                ' below works the same way.
                If CType(sender, Control).Size.Width + (e.X - m_MoveX) > 10 Then

                    newControlSize.Width = CType(sender, Control).Size.Width + (e.X - m_MoveX)
                Else
                    newControlSize.Width = CType(sender, Control).Size.Width

                End If
                If CType(sender, Control).Size.Height + (e.Y - m_MoveY) > 10 Then
                    newControlSize.Height = CType(sender, Control).Size.Height + (e.Y - m_MoveY)

                Else
                    newControlSize.Height = CType(sender, Control).Size.Height

                End If

                '移动控件
                CType(sender, Control).Size = newControlSize
                ' Resizing keeps the top-left fixed, so e stays in the same coordinates. Taking
                ' the current point as the new baseline makes the next move add only its own
                ' change.
                m_MoveX = e.X
                m_MoveY = e.Y
            End If
        End If
    End Sub

    Private Sub MyMoveLabel_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button = Windows.Forms.MouseButtons.Left Then
            '不可以移动控件
            m_bMoveControl = False
            m_bSizeControl = False
            ' Going through the property also restores the SizeAll cursor.
            resizeDir = ResizeDirection.None

        End If
    End Sub

    Public Enum ResizeDirection
        None
        Left
        TopLeft
        Top
        TopRight
        Right
        BottomRight
        Bottom
        BottomLeft
    End Enum


    Public Sub New()
        MyBase.New()
        Me.BackColor = Color.Tomato
        Me.Cursor = Cursors.SizeAll
        ' AutoSize is turned off at the end, so this size and later mouse resizing are not
        ' overridden by the text.
        Me.Size = New Size(130, 25)
        Me.TextAlign = ContentAlignment.MiddleLeft
        '创建ToolStripMenuItem
        Me.item = New ToolStripMenuItem()
        Me.item.Name = "移除ToolStripMenuItem"
        Me.item.Text = "移除"

        MyContextMenuStrip.Items.Clear()
        AddHandler item.Click, AddressOf Me.移除ToolStripMenuItem1_Click
        MyContextMenuStrip.Items.Add(Me.item)
        Me.ContextMenuStrip = Me.MyContextMenuStrip
        Me.AutoSize = False
    End Sub
    Private Sub 移除ToolStripMenuItem1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Me.Text = ""
        ' A picture is saved whenever its label has an Image, so a removed one drops it.
        Me.Image = Nothing
        ' Disposing also takes the label off its parent. Its own menu is not a child, so it goes too.
        MyContextMenuStrip.Dispose()
        Me.Dispose()


    End Sub



    Private _resizeDir As ResizeDirection = ResizeDirection.None

    ' 边界大小，增加弹性
    Private Const BorderWidth As Integer = 6

    ''' <summary>
    ''' 拖放大小的方向
    ''' </summary>
    ''' <value>The resize dir.</value>
    Public Property resizeDir() As ResizeDirection
        Get
            Return _resizeDir
        End Get
        Set(ByVal value As ResizeDirection)
            _resizeDir = value

            ' Each direction gets the matching two-way sizing cursor. None and any other value
            ' fall back to the move cursor.
            Select Case value
                Case ResizeDirection.Left, ResizeDirection.Right
                    Me.Cursor = Cursors.SizeWE
                    Exit Select
                Case ResizeDirection.Top, ResizeDirection.Bottom
                    Me.Cursor = Cursors.SizeNS
                    Exit Select
                Case ResizeDirection.TopRight, ResizeDirection.BottomLeft
                    Me.Cursor = Cursors.SizeNESW
                    Exit Select

                Case ResizeDirection.BottomRight, ResizeDirection.TopLeft
                    Me.Cursor = Cursors.SizeNWSE
                    Exit Select
                Case Else
                    Me.Cursor = Cursors.SizeAll
                    Exit Select
            End Select
        End Set
    End Property

    Private Sub SetResizeDir_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        ' Branches with empty bodies leave resizeDir as it was. Only the bottom-right zone and the
        ' interior ever set it here. On a 130x25 label, (127,22) gives BottomRight and (60,12)
        ' gives None.
        If e.Location.X < BorderWidth AndAlso e.Location.Y < BorderWidth Then

        ElseIf e.Location.X < BorderWidth AndAlso e.Location.Y > Me.Height - BorderWidth Then

        ElseIf e.Location.X > Me.Width - BorderWidth AndAlso e.Location.Y > Me.Height - BorderWidth Then
            resizeDir = ResizeDirection.BottomRight
        ElseIf e.Location.X > Me.Width - BorderWidth AndAlso e.Location.Y < BorderWidth Then

        ElseIf e.Location.X < BorderWidth Then

        ElseIf e.Location.X > Me.Width - BorderWidth Then

        ElseIf e.Location.Y < BorderWidth Then

        ElseIf e.Location.Y > Me.Height - BorderWidth Then

        Else
            resizeDir = ResizeDirection.[None]
        End If

    End Sub
End Class
