''' <summary>
''' Message window showing the given text under an optional title; either of its two buttons just
''' closes it.
''' </summary>
Public Class 提示

    Public Sub New(neirong As String, Optional FormName As String = "提示")
        ' 此调用是设计器所必需的。
        InitializeComponent()
        Me.Text = FormName
        Me.Label1.Text = neirong
    End Sub

    ''' <summary>
    ''' 确定按钮与关闭按钮都关闭窗口
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click, PngButton1.Click
        Me.Close()
    End Sub

End Class
