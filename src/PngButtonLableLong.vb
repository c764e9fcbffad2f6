''' <summary>
''' Image button with an icon and a caption that swaps its background among a normal, a hover, a
''' pressed and a focus image as the mouse enters, presses, releases and leaves. The mouse events of
''' the control and of its child panels and label go through shared handlers. These raise the
''' control's own events again, with the child that was hit as sender. Mouse-down stores the
''' control's screen origin in chazhi, and mouse-up reads it through quyunei, so each release is
''' judged against the last press. Caption text and colour reach Label1 only when the control
''' paints.
''' </summary>
Public Class PngButtonLableLong
    Private zhengchang As Image '正常状态时的背景图片，一般为png透明图片
    Private jinru As Image '光标进入控件时的背景图片，同要一张png透明图片，形象要胖
    Private anxia As Image  '按下时的效果
    Private tubiao As Image 'Label图标
    Private jiaodianimg As Image '实时状态
    Private jiaodian As Boolean   '用于控制实时显示交点状态
    Private strText As String = ""  '按钮提示语
    Private txtColor As System.Drawing.Color = Color.White  '按钮文本颜色
    Private txtAlpha As Integer = 255
    Private Sub PngButtonLableLong_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or ControlStyles.UserPaint, True)
    End Sub
    Property CBtnzhengchang() As Image
        Get
            Return zhengchang
        End Get
        Set(ByVal value As Image)
            zhengchang = value
            Me.Refresh()
            ' Unlike the other image setters, this one shows the new image at once, replacing any
            ' hover or focus image that was showing.
            Me.BackgroundImage = zhengchang
        End Set
    End Property

    ''' <summary>
    ''' The flag picks which image mouse-enter, mouse-leave and mouse-up show, and setting it
    ''' switches the background at once. Assign CBJiaodian first, because that setter alone does not
    ''' change what is shown.
    ''' </summary>
    Property CBIsJiaodian() As Boolean
        Get
            Return jiaodian
        End Get
        Set(ByVal value As Boolean)
            jiaodian = value
            If Not jiaodian Then
                Me.BackgroundImage = zhengchang
            Else
                Me.BackgroundImage = jiaodianimg
            End If
            Me.Refresh()
        End Set
    End Property

    Property CBtnjinru() As Image
        Get
            Return jinru
        End Get
        Set(ByVal value As Image)
            ' The hover image is only stored here. It appears on the next mouse-enter, or on a
            ' release inside the control while the flag is False.
            jinru = value
            Me.Refresh()
        End Set
    End Property

    Property CBJiaodian() As Image
        Get
            Return jiaodianimg
        End Get
        Set(ByVal value As Image)
            jiaodianimg = value
            Me.Refresh()
        End Set
    End Property


    Property CBtnanxia() As Image
        Get
            Return anxia
        End Get
        Set(ByVal value As Image)
            ' Shown on every mouse-down, whichever child was pressed.
            anxia = value
            Me.Refresh()
        End Set
    End Property

    Property CBttubiao() As Image
        Get
            Return tubiao
        End Get
        Set(ByVal value As Image)
            tubiao = value
            Me.Refresh()
            ' The icon is drawn as Panel2's background, not on this control.
            Panel2.BackgroundImage = tubiao
        End Set
    End Property

    Property CBtnButtonText() As String
        Get
            Return strText
        End Get
        Set(ByVal value As String)
            ' The text is held here and copied to Label1 by the Paint handler, which the Refresh
            ' below runs.
            strText = value
            Me.Refresh()
        End Set
    End Property

    Property CBtnTextColor() As System.Drawing.Color
        Get
            Return txtColor
        End Get
        Set(ByVal value As System.Drawing.Color)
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
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Being Friend, these events can be handled only from the same assembly. Their sender is the
    ''' control or child that got the mouse input.
    ''' </summary>
    Friend Event PngButtonLable_MouseClick As EventHandler '鼠标单击事件
    Friend Event PngButtonLable_MouseDown As EventHandler  '按下鼠标
    Friend Event PngButtonLable_MouseDoubleClick As EventHandler  '鼠标双击
    Friend Event PngButtonLable_MouseMove As EventHandler '鼠标移动



    ''' <summary>
    ''' This is the screen point of the control's top-left corner, taken at mouse-down, also when a
    ''' child label or panel was pressed, since quyunei compares it with the control's own size.
    ''' </summary>
    Private chazhi As Point  '差值
    ''' <summary>
    ''' 按钮移动事件（附带鼠标动态响应）
    ''' </summary>
    Private Sub PngButtonLableLong_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, Panel1.MouseMove, Label1.MouseMove, Panel2.MouseMove, TableLayoutPanel1.MouseMove
        RaiseEvent PngButtonLable_MouseMove(sender, e)
    End Sub
    ''' <summary>
    ''' 按下鼠标事件（附带鼠标动态响应）
    ''' </summary>
    Private Sub Label1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown, Panel1.MouseDown, Label1.MouseDown, Panel2.MouseDown, TableLayoutPanel1.MouseDown
        ' A release outside the control does not replace this pressed image.
        Me.BackgroundImage = CBtnanxia
        chazhi = Me.PointToScreen(Point.Empty)
        RaiseEvent PngButtonLable_MouseDown(sender, e)
    End Sub
    ''' <summary>
    ''' 鼠标双击事件（附带鼠标动态响应）
    ''' </summary>
    Private Sub PngButtonLableLong_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDoubleClick, Panel1.MouseDoubleClick, Label1.MouseDoubleClick, Panel2.MouseDoubleClick, TableLayoutPanel1.MouseDoubleClick
        RaiseEvent PngButtonLable_MouseDoubleClick(sender, e)
    End Sub
    ''' <summary>
    ''' 鼠标进入事件设置背景图片，附加Labe事件
    ''' </summary>
    Private Sub Label1_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseEnter, Panel1.MouseEnter, Label1.MouseEnter, Panel2.MouseEnter, TableLayoutPanel1.MouseEnter
        ' Each child is wired here too, so entering the label or a panel also sets the hover or
        ' focus image.
        If jiaodian Then
            Me.BackgroundImage = CBJiaodian
        Else
            Me.BackgroundImage = CBtnjinru
        End If

    End Sub
    ''' <summary>
    ''' 鼠标离开事件设置背景图片
    ''' </summary>
    Private Sub Label1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.MouseLeave, Panel1.MouseLeave, Label1.MouseLeave, Panel2.MouseLeave, TableLayoutPanel1.MouseLeave
        '根据实时交点状态判断恢复哪个背景
        If jiaodian Then
            Me.BackgroundImage = CBJiaodian
        Else
            Me.BackgroundImage = CBtnzhengchang
        End If
    End Sub
    ''' <summary>
    ''' 鼠标松手事件
    ''' </summary>
    Private Sub Label1_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp, Panel1.MouseUp, Label1.MouseUp, Panel2.MouseUp, TableLayoutPanel1.MouseUp
        ' A release outside the bounds leaves the background unchanged here.
        If quyunei() Then
            If jiaodian Then
                Me.BackgroundImage = CBJiaodian
            Else
                Me.BackgroundImage = CBtnjinru
            End If
        End If
    End Sub
    ''' <summary>
    ''' 判断鼠标是否在控件内
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Private Function quyunei() As Boolean
        ' Example: the control is at screen (200,100) with size 80 by 30, and the cursor is at
        ' (280,130). The offsets are then 80 and 30, equal to Width and Height, so the edges count
        ' as inside. Before any mouse-down, chazhi is (0,0), so the test is made against the
        ' screen's origin.
        Dim xy As Point = Cursor.Position
        If xy.X - chazhi.X >= 0 And xy.X - chazhi.X <= Me.Width Then
            If xy.Y - chazhi.Y >= 0 And xy.Y - chazhi.Y <= Me.Height Then
                Return True
            Else
                Return False
            End If
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' 重绘函数
    ''' </summary>
    Private Sub PngButtonLable_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Me.Paint
        ' Label1 is updated on each paint of this control, so a setter's Refresh is what makes new
        ' text or colour appear.
        Label1.ForeColor = txtColor
        Label1.Text = strText

    End Sub

    ''' <summary>
    ''' Label1 sends its Click with plain EventArgs, while the other click handlers pass
    ''' MouseEventArgs, so listeners should not cast the argument.
    ''' </summary>
    Private Sub Label1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label1.Click
        RaiseEvent PngButtonLable_MouseClick(sender, e)
    End Sub


    ''' <summary>
    ''' 鼠标单击事件,解决第一次加载时单击无效
    ''' </summary>
    Private Sub PngButtonLable_MouseClick1(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseClick
        RaiseEvent PngButtonLable_MouseClick(sender, e)
    End Sub

    Private Sub Panel2_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel2.MouseClick
        RaiseEvent PngButtonLable_MouseClick(sender, e)
    End Sub

    Private Sub TableLayoutPanel1_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles TableLayoutPanel1.MouseClick
        RaiseEvent PngButtonLable_MouseClick(sender, e)
    End Sub

    Private Sub Panel3_MouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        RaiseEvent PngButtonLable_MouseClick(sender, e)
    End Sub
End Class
