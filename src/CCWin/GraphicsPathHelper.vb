Imports System.Drawing
Imports System.Drawing.Drawing2D
Namespace CCWin
Public Class GraphicsPathHelper

    ''' <summary>
    ''' Style chooses the rounded corners: 0 none, 1 all, 2 left pair, 3 right pair, 4 top pair, 5
    ''' bottom pair, 6 bottom-left only, 7 bottom-right only. Any other value adds no figure.
    ''' </summary>
    Public Shared Function CreatePath(ByVal rect As Rectangle, ByVal radius As Integer, ByVal style As Integer, ByVal correction As Boolean) As GraphicsPath
        Dim path As New GraphicsPath()
        ' Correction pulls the right and bottom edges in by 1 px, so a 1 px pen stays inside rect.
        ' For a rect of (0,0,100,40), the right edge falls at 99. Style 0 ignores it.
        Dim corr As Integer = CInt(IIf(correction, 1, 0))

        Select Case style
        '全部直角
            Case 0
                path.AddRectangle(rect)
                '全部圆角
            Case 1
                ' The radius is used as the arc's box size, so it is really a diameter: 10 gives 5
                ' px curves.
                path.AddArc(rect.X, rect.Y, radius, radius, 180, 90)
                path.AddArc(rect.Right - radius - corr, rect.Y, radius, radius, 270, 90)
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
            Case 2
                path.AddArc(rect.X, rect.Y, radius, radius, 180, 90)
                path.AddLine(rect.Right - corr, rect.Y, rect.Right - corr, rect.Bottom - corr)
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
            Case 3
                path.AddArc(rect.Right - radius - corr, rect.Y, radius, radius, 270, 90)
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddLine(rect.X, rect.Bottom - corr, rect.X, rect.Y)
            Case 4
                path.AddArc(rect.X, rect.Y, radius, radius, 180, 90)
                path.AddArc(rect.Right - radius - corr, rect.Y, radius, radius, 270, 90)
                path.AddLine(rect.Right - corr, rect.Bottom - corr, rect.X, rect.Bottom - corr)
            Case 5
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
                path.AddLine(rect.X, rect.Y, rect.Right - corr, rect.Y)
            Case 6
                path.AddArc(rect.X, rect.Bottom - radius - corr, radius, radius, 90, 90)
                path.AddLine(rect.X, rect.Y, rect.Right - corr, rect.Y)
                path.AddLine(rect.Right - corr, rect.Y, rect.Right - corr, rect.Bottom - corr)
            Case 7
                path.AddArc(rect.Right - radius - corr, rect.Bottom - radius - corr, radius, radius, 0, 90)
                path.AddLine(rect.X, rect.Bottom - corr, rect.X, rect.Y)
                path.AddLine(rect.X, rect.Y, rect.Right - corr, rect.Y)
        End Select

        ' The segments go in corner order, and closing the figure draws the final edge back to the
        ' start.
        path.CloseFigure()
        Return path
    End Function
End Class
End Namespace
