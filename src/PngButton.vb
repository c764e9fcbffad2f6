''' <summary>
''' Image button that swaps its BackgroundImage between three caller-supplied images as the mouse
''' enters, presses, releases and leaves. MouseDown records the control's screen offset in chazhi,
''' and MouseUp asks quyunei whether the release happened over the control before restoring the
''' hover image. Every property setter stores its value and then calls Refresh so the control
''' repaints at once.
''' </summary>
Public Class PngButton
    Inherits UserControl

    Private zhengchang As Image
    Private jinru As Image
    Private anxia As Image
    '文字相关Property
    Private strText As String = ""
    Private txtColor As Color = Color.White
    Private txtAlpha As Integer = 255
    ''' <summary>
    ''' Screen position of the control's top-left corner, captured at MouseDown; quyunei relies on
    ''' it being set before it runs.
    ''' </summary>
    Private chazhi As Point
    Property CBtnzhengchang() As Image
        Get
            Return zhengchang
        End Get
        Set(ByVal value As Image)
            zhengchang = value
            Me.Refresh()
        End Set
    End Property
    Property CBtnjinru() As Image
        Get
            Return jinru
        End Get
        Set(ByVal value As Image)
            jinru = value
            Me.Refresh()
        End Set
    End Property
    Property CBtnanxia() As Image
        Get
            Return anxia
        End Get
        Set(ByVal value As Image)
            anxia = value
            Me.Refresh()
        End Set
    End Property
    '文字相关Property
    Property CBtnButtonText() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            strText = value
            Me.Refresh()
        End Set
    End Property
    Property CBtnTextColor() As Color
        Get
            Return txtColor
        End Get
        Set(ByVal value As Color)
            txtColor = value
            Me.Refresh()
        End Set
    End Property
    Property CBtnTextAlpha() As Integer
        Get
            Return txtAlpha
        End Get
        Set(ByVal value As Integer)
            txtAlpha = value
            Me.Refresh()
        End Set
    End Property


    Private Sub PngButton_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        Me.BackgroundImage = CBtnanxia
        ' Cursor.Position is in screen coordinates and e is in client coordinates, so their
        ' difference is the client origin on screen: a cursor at (500,300) with e at (20,10) gives
        ' chazhi (480,290).
        chazhi.X = System.Windows.Forms.Cursor.Position.X - e.X
        chazhi.Y = System.Windows.Forms.Cursor.Position.Y - e.Y
    End Sub

    
    Private Sub PngButton_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter
        Me.BackgroundImage = CBtnjinru
    End Sub

    Private Sub PngButton_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave
        Me.BackgroundImage = CBtnzhengchang
    End Sub

    Private Sub PngButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        ' When the button is released outside the control, this handler leaves the image
        ' unchanged.
        If quyunei() = True Then
            Me.BackgroundImage = CBtnjinru
        End If
    End Sub
    Private Function quyunei() As Boolean '判断鼠标当前坐标是否在控件内
        Dim shubiaoweizhi As Point = System.Windows.Forms.Cursor.Position
        ' Converts the cursor back to client coordinates with both edges inclusive: with chazhi
        ' (480,290), a cursor at (530,305) gives (50,15), which counts as inside when Width is at
        ' least 50 and Height is at least 15.
        If (shubiaoweizhi.X - chazhi.X) >= 0 And (shubiaoweizhi.X - chazhi.X) <= Me.Width Then
            If (shubiaoweizhi.Y - chazhi.Y) >= 0 And (shubiaoweizhi.Y - chazhi.Y) <= Me.Height Then

                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function

    
 
    Private Sub PngButton_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
End Class
