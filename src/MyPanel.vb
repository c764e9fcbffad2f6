''' <summary>
''' Panel whose constructor turns on double-buffered, user-drawn painting to reduce flicker.
''' </summary>
Public Class MyPanel
    Inherits Panel

    Public Sub New()
        SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        SetStyle(ControlStyles.UserPaint, True)
    End Sub
End Class
