' Builds a new closed GraphicsPath around rect, with the corners that style picks rounded, and
' returns it to the caller to draw, fill or clip with. Each rounded corner is a quarter ellipse,
' and the corners are added clockwise from top-left. GDI+ joins each new segment to the one before
' it with a straight line, so AddLine calls appear only where a square corner must be placed.
' CloseFigure then adds the last side.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Namespace CCWin
Public Class GraphicsPathHelper

    ''' <summary>
    ''' Style chooses the rounded corners, as RoundStyle names them. Any other value adds no figure.
    ''' </summary>
    Public Shared Function CreatePath(ByVal rect As Rectangle, ByVal radius As Integer, ByVal style As RoundStyle, ByVal correction As Boolean) As GraphicsPath
        Dim path As New GraphicsPath()
        ' Correction pulls the right and bottom edges in by 1 px, so a 1 px pen stays inside rect.
        ' For a rect of (0,0,100,40), the right edge falls at 99. RoundStyle.None ignores it.
        Dim corr As Integer = CInt(IIf(correction, 1, 0))

        Select Case style
        '全部直角
            Case RoundStyle.None
                path.AddRectangle(rect)
                '全部圆角
            Case RoundStyle.All
                ' radius is the width and height of each arc's box, so the curve's own radius is
                ' half of it. With rect (0,0,100,40), radius 10 and correction on, the top-right
                ' box spans x 89 to 99.
                path.AddArc(rect.X, rect.Y, radius, radius, 180, 90)
                path.AddArc(rect.Right - radius - corr, rect.Y, radius, radius, 270, 90)
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
            ' Only the left corners are curved and the line is the square right edge. The
            ' automatic joins give the top edge after the first arc and the bottom edge into the
            ' second arc.
            Case RoundStyle.Left
                path.AddArc(rect.X, rect.Y, radius, radius, 180, 90)
                path.AddLine(rect.Right - corr, rect.Y, rect.Right - corr, rect.Bottom - corr)
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
            Case RoundStyle.Right
                path.AddArc(rect.Right - radius - corr, rect.Y, radius, radius, 270, 90)
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddLine(rect.X, rect.Bottom - corr, rect.X, rect.Y)
            Case RoundStyle.Top
                path.AddArc(rect.X, rect.Y, radius, radius, 180, 90)
                path.AddArc(rect.Right - radius - corr, rect.Y, radius, radius, 270, 90)
                path.AddLine(rect.Right - corr, rect.Bottom - corr, rect.X, rect.Bottom - corr)
            Case RoundStyle.Bottom
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
                path.AddLine(rect.X, rect.Y, rect.Right - corr, rect.Y)
            Case RoundStyle.BottomLeft
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
                path.AddLine(rect.X, rect.Y, rect.Right - corr, rect.Y)
                path.AddLine(rect.Right - corr, rect.Y, rect.Right - corr, rect.Bottom - corr)
            Case RoundStyle.BottomRight
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddLine(rect.X, rect.Bottom - corr, rect.X, rect.Y)
                path.AddLine(rect.X, rect.Y, rect.Right - corr, rect.Y)
        End Select

        ' Closing draws the remaining side back to the figure's first point, such as the left edge
        ' for All.
        path.CloseFigure()
        Return path
    End Function
End Class
End Namespace
