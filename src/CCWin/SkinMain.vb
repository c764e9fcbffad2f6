Namespace CCWin
    ''' <summary>
    ''' 对话框基础窗体：无系统边框，标题栏由子窗体自己绘制，外形为圆角，随大小变化重新裁剪。
    ''' </summary>
    Public Class SkinMain
        Inherits Form

        '圆角直径与圆角样式
        Private Const Radius As Integer = 8
        ''' <summary>
        ''' The region is rebuilt from the current Size on every resize. A region set only once
        ''' would keep the old outline, so a larger window would have its new edges clipped off.
        ''' </summary>
        Private Const Style As RoundStyle = RoundStyle.All

        Public Sub New()
            ' With no system border, the window's Size is its whole drawn area. That is why the
            ' clip rectangle in OnSizeChanged can start at Point.Empty.
            Me.FormBorderStyle = Windows.Forms.FormBorderStyle.None
        End Sub

        ''' <summary>
        ''' 按当前大小重新设置圆角区域
        ''' </summary>
        Protected Overrides Sub OnSizeChanged(ByVal e As EventArgs)
            MyBase.OnSizeChanged(e)
            Me.Region = New Region(GraphicsPathHelper.CreatePath(New Rectangle(Point.Empty, Me.Size), Radius, Style, False))
        End Sub
    End Class
End Namespace
