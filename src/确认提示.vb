' A confirmation dialog that shows a caller-supplied message and caption and reports the user's
' choice through DialogResult. Button1 yields OK, and every other way of closing yields No,
' because FormClosing turns any non-OK result into No. Pressing the left mouse button on Label6 or
' MyPanel1 passes the press to Windows as a title-bar click, so the user can drag the window.
Imports System.Runtime.InteropServices

Public Class 确认提示

    ''' <summary>
    ''' 定义消息
    ''' </summary>
    Const WM_NCLBUTTONDOWN As Int32 = &HA1
    ''' <summary>
    ''' Hit-test codes that can be sent as wParam with WM_NCLBUTTONDOWN; MoveForm sends HTCAPTION
    ''' (2).
    ''' </summary>
    Const HTBORDER As Int32 = 18
    Const HTBOTTOM As Int32 = 15
    Const HTBOTTOMLEFT As Int32 = 16
    Const HTBOTTOMRIGHT As Int32 = 17
    Const HTCAPTION As Int32 = 2
    Const HTLEFT As Int32 = 10
    Const HTRIGHT As Int32 = 11
    Const HTTOP As Int32 = 12
    Const HTTOPLEFT As Int32 = 13
    Const HTTOPRIGHT As Int32 = 14

    ''' <summary>
    ''' 释放鼠标所捕获窗口
    ''' </summary>
    <DllImport("user32.dll")>
    Public Shared Function ReleaseCapture() As Boolean
    End Function

    ''' <summary>
    ''' 向窗体发送消息
    ''' </summary>
    ''' <param name="hWnd">窗体句柄</param>
    ''' <param name="Msg">消息</param>
    ''' <param name="wParam">整数</param>
    ''' <param name="lParam">整数</param>
    <DllImport("user32.dll")>
    Public Shared Function SendMessage(hWnd As IntPtr, Msg As Int32, wParam As Int32, lParam As Int32) As Int32
    End Function

    Public Sub New(neirong As String, Optional FormName As String = "确认提示")
        ' 此调用是设计器所必需的。
        InitializeComponent()
        ' The caption defaults to "确认提示" when the caller omits FormName.
        Me.Text = FormName
        Me.Label1.Text = neirong
    End Sub

    ''' <summary>
    ''' 定义确认按钮回发值
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    ''' <summary>
    ''' 定义取消按钮回发值
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.DialogResult = Windows.Forms.DialogResult.No
        Me.Close()
    End Sub

    ''' <summary>
    ''' 窗口关闭默认回发值操作
    ''' </summary>
    Private Sub 确认提示_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        ' This runs on every close path, including the window close box, so a caller that uses
        ' ShowDialog sees OK only after Button1 was clicked.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub

    Private Sub PngButton1_Click(sender As Object, e As EventArgs) Handles PngButton1.Click
        ' On a modal form, setting DialogResult to anything but None also closes the form.
        If Me.DialogResult <> Windows.Forms.DialogResult.OK Then
            Me.DialogResult = Windows.Forms.DialogResult.No
        End If
    End Sub
    ''' <summary>
    ''' 鼠标点击事件用于拖动窗体
    ''' </summary>
    Private Sub Label6_MouseDown(sender As Object, e As MouseEventArgs) Handles Label6.MouseDown, MyPanel1.MouseDown
        '是鼠标左键按下并且窗体大小不等于最大窗体大小 才移动窗体
        If e.Button = Windows.Forms.MouseButtons.Left And WindowState <> FormWindowState.Maximized Then
            ' The drag only starts for the left button, and never while the form is maximized.
            MoveForm()
        End If
    End Sub

    ''' <summary>
    ''' 移动窗体
    ''' </summary>
    Private Sub MoveForm()
        '定义鼠标没有捕获到的窗体
        ReleaseCapture()
        ' ReleaseCapture drops the capture the control took on mouse-down; Windows then treats the
        ' press as a title-bar press and runs its own move loop.
        SendMessage(Me.Handle, WM_NCLBUTTONDOWN, HTCAPTION, 0)
    End Sub
    Private Sub 确认提示_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub
    Private Sub LanguageChang(number As Integer)
        SetShowTxet()
    End Sub
    ''' <summary>
    ''' 设置显示文本
    ''' </summary>
    Private Sub SetShowTxet()
    End Sub
    ''' <summary>
    ''' 重新设置图片
    ''' </summary>
    Private Sub SetShowImg()
    End Sub
    Private Sub ImgChang(ImgName As String)
        SetShowImg()
    End Sub

End Class
