Namespace CCWin
    ''' <summary>
    ''' Which corners of a rectangle are rounded; None keeps all four square, and each other value
    ''' names the rounded corners.
    ''' </summary>
    Public Enum RoundStyle
        ''' <summary>
        ''' 无圆角
        ''' </summary>
        None = 0

        ''' <summary>
        ''' 四角都有
        ''' </summary>
        All = 1

        ''' <summary>
        ''' 左边两个角
        ''' </summary>
        Left = 2


        ''' <summary>
        ''' 右边两个角
        ''' </summary>
        Right = 3


        ''' <summary>
        ''' 上面两个角
        ''' </summary>
        Top = 4


        ''' <summary>
        ''' 下面两个角
        ''' </summary>
        Bottom = 5


        ''' <summary>
        ''' 左下
        ''' </summary>
        BottomLeft = 6

        ''' <summary>
        ''' 右下
        ''' </summary>
        BottomRight = 7
    End Enum

End Namespace
