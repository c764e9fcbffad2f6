<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class 打印模板
    Inherits System.Windows.Forms.Form

    'Form 重写 Dispose，以清理组件列表。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Windows 窗体设计器所必需的
    Private components As System.ComponentModel.IContainer

    '注意: 以下过程是 Windows 窗体设计器所必需的
    '可以使用 Windows 窗体设计器修改它。  
    '不要使用代码编辑器修改它。
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(打印模板))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MyPanel3 = New WC_PrintTemplate.MyPanel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Panel4 = New WC_PrintTemplate.MyPanel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.MyPanel5 = New WC_PrintTemplate.MyPanel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.MyPanel14 = New WC_PrintTemplate.MyPanel()
        Me.myToolStrip = New System.Windows.Forms.ToolStrip()
        Me.btnNew = New System.Windows.Forms.ToolStripButton()
        Me.btnOpen = New System.Windows.Forms.ToolStripButton()
        Me.btnSave = New System.Windows.Forms.ToolStripButton()
        Me.btnSaveAs = New System.Windows.Forms.ToolStripButton()
        Me.MyPanel2 = New WC_PrintTemplate.MyPanel()
        Me.PropertyGrid1 = New System.Windows.Forms.PropertyGrid()
        Me.MyPanel8 = New WC_PrintTemplate.MyPanel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1 = New WC_PrintTemplate.MyPanel()
        Me.Splitter8 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong8 = New WC_PrintTemplate.PngButtonLableLong()
        Me.Splitter7 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong7 = New WC_PrintTemplate.PngButtonLableLong()
        Me.Splitter6 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong6 = New WC_PrintTemplate.PngButtonLableLong()
        Me.Splitter5 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong5 = New WC_PrintTemplate.PngButtonLableLong()
        Me.Splitter4 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong4 = New WC_PrintTemplate.PngButtonLableLong()
        Me.Splitter3 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong3 = New WC_PrintTemplate.PngButtonLableLong()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong2 = New WC_PrintTemplate.PngButtonLableLong()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.PngButtonLableLong1 = New WC_PrintTemplate.PngButtonLableLong()
        Me.MyPanel7 = New WC_PrintTemplate.MyPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.MyPanel3.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.MyPanel5.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.MyPanel14.SuspendLayout()
        Me.myToolStrip.SuspendLayout()
        Me.MyPanel2.SuspendLayout()
        Me.MyPanel8.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.MyPanel7.SuspendLayout()
        Me.SuspendLayout()
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 50000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'MyPanel3
        '
        Me.MyPanel3.Controls.Add(Me.Panel3)
        Me.MyPanel3.Controls.Add(Me.MyPanel5)
        Me.MyPanel3.Controls.Add(Me.MyPanel14)
        Me.MyPanel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MyPanel3.Location = New System.Drawing.Point(180, 0)
        Me.MyPanel3.Name = "MyPanel3"
        Me.MyPanel3.Size = New System.Drawing.Size(445, 493)
        Me.MyPanel3.TabIndex = 2
        '
        'Panel3
        '
        Me.Panel3.AutoScroll = True
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 26)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(445, 442)
        Me.Panel3.TabIndex = 25
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.White
        Me.Panel4.Location = New System.Drawing.Point(65, 40)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(310, 362)
        Me.Panel4.TabIndex = 17
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(137, 513)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(0, 12)
        Me.Label4.TabIndex = 16
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 12)
        Me.Label3.TabIndex = 14
        Me.Label3.Text = "（0,0）"
        '
        'MyPanel5
        '
        Me.MyPanel5.Controls.Add(Me.StatusStrip1)
        Me.MyPanel5.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MyPanel5.Location = New System.Drawing.Point(0, 468)
        Me.MyPanel5.Name = "MyPanel5"
        Me.MyPanel5.Size = New System.Drawing.Size(445, 25)
        Me.MyPanel5.TabIndex = 1
        '
        'StatusStrip1
        '
        Me.StatusStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 3)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(445, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 76
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        'MyPanel14
        '
        Me.MyPanel14.Controls.Add(Me.myToolStrip)
        Me.MyPanel14.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel14.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel14.Name = "MyPanel14"
        Me.MyPanel14.Size = New System.Drawing.Size(445, 26)
        Me.MyPanel14.TabIndex = 0
        '
        'myToolStrip
        '
        Me.myToolStrip.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.myToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.btnNew, Me.btnOpen, Me.btnSave, Me.btnSaveAs})
        Me.myToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.myToolStrip.Name = "myToolStrip"
        Me.myToolStrip.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.myToolStrip.ShowItemToolTips = False
        Me.myToolStrip.Size = New System.Drawing.Size(445, 25)
        Me.myToolStrip.TabIndex = 77
        Me.myToolStrip.Text = "toolStrip1"
        '
        'btnNew
        '
        Me.btnNew.Image = CType(resources.GetObject("btnNew.Image"), System.Drawing.Image)
        Me.btnNew.ImageTransparentColor = System.Drawing.Color.White
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(52, 22)
        Me.btnNew.Text = "新建"
        '
        'btnOpen
        '
        Me.btnOpen.Image = CType(resources.GetObject("btnOpen.Image"), System.Drawing.Image)
        Me.btnOpen.ImageTransparentColor = System.Drawing.Color.White
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(52, 22)
        Me.btnOpen.Text = "打开"
        '
        'btnSave
        '
        Me.btnSave.Image = CType(resources.GetObject("btnSave.Image"), System.Drawing.Image)
        Me.btnSave.ImageTransparentColor = System.Drawing.Color.White
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(52, 22)
        Me.btnSave.Text = "保存"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Image = CType(resources.GetObject("btnSaveAs.Image"), System.Drawing.Image)
        Me.btnSaveAs.ImageTransparentColor = System.Drawing.Color.White
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Size = New System.Drawing.Size(64, 22)
        Me.btnSaveAs.Text = "另存为"
        '
        'MyPanel2
        '
        Me.MyPanel2.Controls.Add(Me.PropertyGrid1)
        Me.MyPanel2.Controls.Add(Me.MyPanel8)
        Me.MyPanel2.Dock = System.Windows.Forms.DockStyle.Right
        Me.MyPanel2.Location = New System.Drawing.Point(625, 0)
        Me.MyPanel2.Name = "MyPanel2"
        Me.MyPanel2.Size = New System.Drawing.Size(200, 493)
        Me.MyPanel2.TabIndex = 1
        '
        'PropertyGrid1
        '
        Me.PropertyGrid1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PropertyGrid1.Location = New System.Drawing.Point(0, 26)
        Me.PropertyGrid1.Name = "PropertyGrid1"
        Me.PropertyGrid1.Size = New System.Drawing.Size(200, 467)
        Me.PropertyGrid1.TabIndex = 144
        '
        'MyPanel8
        '
        Me.MyPanel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MyPanel8.Controls.Add(Me.Label2)
        Me.MyPanel8.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel8.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel8.Name = "MyPanel8"
        Me.MyPanel8.Size = New System.Drawing.Size(200, 26)
        Me.MyPanel8.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(64, 6)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 14)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "属性设置"
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Splitter8)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong8)
        Me.Panel1.Controls.Add(Me.Splitter7)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong7)
        Me.Panel1.Controls.Add(Me.Splitter6)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong6)
        Me.Panel1.Controls.Add(Me.Splitter5)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong5)
        Me.Panel1.Controls.Add(Me.Splitter4)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong4)
        Me.Panel1.Controls.Add(Me.Splitter3)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong3)
        Me.Panel1.Controls.Add(Me.Splitter2)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong2)
        Me.Panel1.Controls.Add(Me.Splitter1)
        Me.Panel1.Controls.Add(Me.PngButtonLableLong1)
        Me.Panel1.Controls.Add(Me.MyPanel7)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Left
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(180, 493)
        Me.Panel1.TabIndex = 0
        '
        'Splitter8
        '
        Me.Splitter8.BackColor = System.Drawing.Color.White
        Me.Splitter8.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter8.Enabled = False
        Me.Splitter8.Location = New System.Drawing.Point(0, 328)
        Me.Splitter8.Name = "Splitter8"
        Me.Splitter8.Size = New System.Drawing.Size(180, 2)
        Me.Splitter8.TabIndex = 16
        Me.Splitter8.TabStop = False
        '
        'PngButtonLableLong8
        '
        Me.PngButtonLableLong8.BackgroundImage = CType(resources.GetObject("PngButtonLableLong8.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong8.CBIsJiaodian = False
        Me.PngButtonLableLong8.CBJiaodian = CType(resources.GetObject("PngButtonLableLong8.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong8.CBtnanxia = CType(resources.GetObject("PngButtonLableLong8.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong8.CBtnButtonText = "添加图片"
        Me.PngButtonLableLong8.CBtnjinru = CType(resources.GetObject("PngButtonLableLong8.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong8.CBtnTextAlpha = 255
        Me.PngButtonLableLong8.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong8.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong8.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong8.CBttubiao = Nothing
        Me.PngButtonLableLong8.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong8.Location = New System.Drawing.Point(0, 293)
        Me.PngButtonLableLong8.Name = "PngButtonLableLong8"
        Me.PngButtonLableLong8.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong8.TabIndex = 15
        '
        'Splitter7
        '
        Me.Splitter7.BackColor = System.Drawing.Color.White
        Me.Splitter7.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter7.Enabled = False
        Me.Splitter7.Location = New System.Drawing.Point(0, 291)
        Me.Splitter7.Name = "Splitter7"
        Me.Splitter7.Size = New System.Drawing.Size(180, 2)
        Me.Splitter7.TabIndex = 14
        Me.Splitter7.TabStop = False
        '
        'PngButtonLableLong7
        '
        Me.PngButtonLableLong7.BackgroundImage = CType(resources.GetObject("PngButtonLableLong7.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong7.CBIsJiaodian = False
        Me.PngButtonLableLong7.CBJiaodian = CType(resources.GetObject("PngButtonLableLong7.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong7.CBtnanxia = CType(resources.GetObject("PngButtonLableLong7.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong7.CBtnButtonText = "添加二维条码"
        Me.PngButtonLableLong7.CBtnjinru = CType(resources.GetObject("PngButtonLableLong7.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong7.CBtnTextAlpha = 255
        Me.PngButtonLableLong7.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong7.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong7.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong7.CBttubiao = Nothing
        Me.PngButtonLableLong7.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong7.Enabled = False
        Me.PngButtonLableLong7.Location = New System.Drawing.Point(0, 256)
        Me.PngButtonLableLong7.Name = "PngButtonLableLong7"
        Me.PngButtonLableLong7.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong7.TabIndex = 13
        '
        'Splitter6
        '
        Me.Splitter6.BackColor = System.Drawing.Color.White
        Me.Splitter6.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter6.Enabled = False
        Me.Splitter6.Location = New System.Drawing.Point(0, 254)
        Me.Splitter6.Name = "Splitter6"
        Me.Splitter6.Size = New System.Drawing.Size(180, 2)
        Me.Splitter6.TabIndex = 12
        Me.Splitter6.TabStop = False
        '
        'PngButtonLableLong6
        '
        Me.PngButtonLableLong6.BackgroundImage = CType(resources.GetObject("PngButtonLableLong6.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong6.CBIsJiaodian = False
        Me.PngButtonLableLong6.CBJiaodian = CType(resources.GetObject("PngButtonLableLong6.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong6.CBtnanxia = CType(resources.GetObject("PngButtonLableLong6.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong6.CBtnButtonText = "添加一维条码"
        Me.PngButtonLableLong6.CBtnjinru = CType(resources.GetObject("PngButtonLableLong6.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong6.CBtnTextAlpha = 255
        Me.PngButtonLableLong6.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong6.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong6.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong6.CBttubiao = Nothing
        Me.PngButtonLableLong6.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong6.Location = New System.Drawing.Point(0, 219)
        Me.PngButtonLableLong6.Name = "PngButtonLableLong6"
        Me.PngButtonLableLong6.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong6.TabIndex = 11
        '
        'Splitter5
        '
        Me.Splitter5.BackColor = System.Drawing.Color.White
        Me.Splitter5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter5.Enabled = False
        Me.Splitter5.Location = New System.Drawing.Point(0, 217)
        Me.Splitter5.Name = "Splitter5"
        Me.Splitter5.Size = New System.Drawing.Size(180, 2)
        Me.Splitter5.TabIndex = 10
        Me.Splitter5.TabStop = False
        '
        'PngButtonLableLong5
        '
        Me.PngButtonLableLong5.BackgroundImage = CType(resources.GetObject("PngButtonLableLong5.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong5.CBIsJiaodian = False
        Me.PngButtonLableLong5.CBJiaodian = CType(resources.GetObject("PngButtonLableLong5.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong5.CBtnanxia = CType(resources.GetObject("PngButtonLableLong5.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong5.CBtnButtonText = "添加打印列项"
        Me.PngButtonLableLong5.CBtnjinru = CType(resources.GetObject("PngButtonLableLong5.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong5.CBtnTextAlpha = 255
        Me.PngButtonLableLong5.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong5.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong5.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong5.CBttubiao = Nothing
        Me.PngButtonLableLong5.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong5.Location = New System.Drawing.Point(0, 182)
        Me.PngButtonLableLong5.Name = "PngButtonLableLong5"
        Me.PngButtonLableLong5.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong5.TabIndex = 9
        '
        'Splitter4
        '
        Me.Splitter4.BackColor = System.Drawing.Color.White
        Me.Splitter4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter4.Enabled = False
        Me.Splitter4.Location = New System.Drawing.Point(0, 180)
        Me.Splitter4.Name = "Splitter4"
        Me.Splitter4.Size = New System.Drawing.Size(180, 2)
        Me.Splitter4.TabIndex = 8
        Me.Splitter4.TabStop = False
        '
        'PngButtonLableLong4
        '
        Me.PngButtonLableLong4.BackgroundImage = CType(resources.GetObject("PngButtonLableLong4.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong4.CBIsJiaodian = False
        Me.PngButtonLableLong4.CBJiaodian = CType(resources.GetObject("PngButtonLableLong4.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong4.CBtnanxia = CType(resources.GetObject("PngButtonLableLong4.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong4.CBtnButtonText = "添加固定字符"
        Me.PngButtonLableLong4.CBtnjinru = CType(resources.GetObject("PngButtonLableLong4.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong4.CBtnTextAlpha = 255
        Me.PngButtonLableLong4.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong4.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong4.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong4.CBttubiao = Nothing
        Me.PngButtonLableLong4.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong4.Location = New System.Drawing.Point(0, 145)
        Me.PngButtonLableLong4.Name = "PngButtonLableLong4"
        Me.PngButtonLableLong4.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong4.TabIndex = 7
        '
        'Splitter3
        '
        Me.Splitter3.BackColor = System.Drawing.Color.White
        Me.Splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter3.Enabled = False
        Me.Splitter3.Location = New System.Drawing.Point(0, 135)
        Me.Splitter3.Name = "Splitter3"
        Me.Splitter3.Size = New System.Drawing.Size(180, 10)
        Me.Splitter3.TabIndex = 6
        Me.Splitter3.TabStop = False
        '
        'PngButtonLableLong3
        '
        Me.PngButtonLableLong3.BackgroundImage = CType(resources.GetObject("PngButtonLableLong3.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong3.CBIsJiaodian = False
        Me.PngButtonLableLong3.CBJiaodian = CType(resources.GetObject("PngButtonLableLong3.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong3.CBtnanxia = CType(resources.GetObject("PngButtonLableLong3.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong3.CBtnButtonText = "删除线条"
        Me.PngButtonLableLong3.CBtnjinru = CType(resources.GetObject("PngButtonLableLong3.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong3.CBtnTextAlpha = 255
        Me.PngButtonLableLong3.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong3.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong3.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong3.CBttubiao = Nothing
        Me.PngButtonLableLong3.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong3.Location = New System.Drawing.Point(0, 100)
        Me.PngButtonLableLong3.Name = "PngButtonLableLong3"
        Me.PngButtonLableLong3.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong3.TabIndex = 5
        '
        'Splitter2
        '
        Me.Splitter2.BackColor = System.Drawing.Color.White
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.Enabled = False
        Me.Splitter2.Location = New System.Drawing.Point(0, 98)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(180, 2)
        Me.Splitter2.TabIndex = 4
        Me.Splitter2.TabStop = False
        '
        'PngButtonLableLong2
        '
        Me.PngButtonLableLong2.BackgroundImage = CType(resources.GetObject("PngButtonLableLong2.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong2.CBIsJiaodian = False
        Me.PngButtonLableLong2.CBJiaodian = CType(resources.GetObject("PngButtonLableLong2.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong2.CBtnanxia = CType(resources.GetObject("PngButtonLableLong2.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong2.CBtnButtonText = "画线条"
        Me.PngButtonLableLong2.CBtnjinru = CType(resources.GetObject("PngButtonLableLong2.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong2.CBtnTextAlpha = 255
        Me.PngButtonLableLong2.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong2.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong2.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong2.CBttubiao = Nothing
        Me.PngButtonLableLong2.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong2.Location = New System.Drawing.Point(0, 63)
        Me.PngButtonLableLong2.Name = "PngButtonLableLong2"
        Me.PngButtonLableLong2.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong2.TabIndex = 3
        '
        'Splitter1
        '
        Me.Splitter1.BackColor = System.Drawing.Color.White
        Me.Splitter1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter1.Enabled = False
        Me.Splitter1.Location = New System.Drawing.Point(0, 61)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(180, 2)
        Me.Splitter1.TabIndex = 2
        Me.Splitter1.TabStop = False
        '
        'PngButtonLableLong1
        '
        Me.PngButtonLableLong1.BackgroundImage = CType(resources.GetObject("PngButtonLableLong1.BackgroundImage"), System.Drawing.Image)
        Me.PngButtonLableLong1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PngButtonLableLong1.CBIsJiaodian = False
        Me.PngButtonLableLong1.CBJiaodian = CType(resources.GetObject("PngButtonLableLong1.CBJiaodian"), System.Drawing.Image)
        Me.PngButtonLableLong1.CBtnanxia = CType(resources.GetObject("PngButtonLableLong1.CBtnanxia"), System.Drawing.Image)
        Me.PngButtonLableLong1.CBtnButtonText = "指针"
        Me.PngButtonLableLong1.CBtnjinru = CType(resources.GetObject("PngButtonLableLong1.CBtnjinru"), System.Drawing.Image)
        Me.PngButtonLableLong1.CBtnTextAlpha = 255
        Me.PngButtonLableLong1.CBtnTextColor = System.Drawing.Color.Black
        Me.PngButtonLableLong1.CBtnzhengchang = CType(resources.GetObject("PngButtonLableLong1.CBtnzhengchang"), System.Drawing.Image)
        Me.PngButtonLableLong1.CBttubiao = Nothing
        Me.PngButtonLableLong1.Dock = System.Windows.Forms.DockStyle.Top
        Me.PngButtonLableLong1.Location = New System.Drawing.Point(0, 26)
        Me.PngButtonLableLong1.Name = "PngButtonLableLong1"
        Me.PngButtonLableLong1.Size = New System.Drawing.Size(180, 35)
        Me.PngButtonLableLong1.TabIndex = 1
        '
        'MyPanel7
        '
        Me.MyPanel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.MyPanel7.Controls.Add(Me.Label1)
        Me.MyPanel7.Dock = System.Windows.Forms.DockStyle.Top
        Me.MyPanel7.Location = New System.Drawing.Point(0, 0)
        Me.MyPanel7.Name = "MyPanel7"
        Me.MyPanel7.Size = New System.Drawing.Size(180, 26)
        Me.MyPanel7.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("宋体", 10.5!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(134, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(62, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(52, 14)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "工具箱"
        '
        '打印模板
        '
        Me.AllowDrop = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer), CType(CType(252, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(825, 493)
        Me.Controls.Add(Me.MyPanel3)
        Me.Controls.Add(Me.MyPanel2)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "打印模板"
        Me.Text = "打印模板"
        Me.MyPanel3.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.MyPanel5.ResumeLayout(False)
        Me.MyPanel5.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.MyPanel14.ResumeLayout(False)
        Me.MyPanel14.PerformLayout()
        Me.myToolStrip.ResumeLayout(False)
        Me.myToolStrip.PerformLayout()
        Me.MyPanel2.ResumeLayout(False)
        Me.MyPanel8.ResumeLayout(False)
        Me.MyPanel8.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.MyPanel7.ResumeLayout(False)
        Me.MyPanel7.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As MyPanel
    Friend WithEvents MyPanel7 As MyPanel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents MyPanel2 As MyPanel
    Friend WithEvents PropertyGrid1 As System.Windows.Forms.PropertyGrid
    Friend WithEvents MyPanel8 As MyPanel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MyPanel3 As MyPanel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel4 As MyPanel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents MyPanel5 As MyPanel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents MyPanel14 As MyPanel
    Private WithEvents myToolStrip As System.Windows.Forms.ToolStrip
    Private WithEvents btnNew As System.Windows.Forms.ToolStripButton
    Private WithEvents btnOpen As System.Windows.Forms.ToolStripButton
    Private WithEvents btnSave As System.Windows.Forms.ToolStripButton
    Private WithEvents btnSaveAs As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents PngButtonLableLong1 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter8 As System.Windows.Forms.Splitter
    Friend WithEvents PngButtonLableLong8 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter7 As System.Windows.Forms.Splitter
    Friend WithEvents PngButtonLableLong7 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter6 As System.Windows.Forms.Splitter
    Friend WithEvents PngButtonLableLong6 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter5 As System.Windows.Forms.Splitter
    Friend WithEvents PngButtonLableLong5 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter4 As System.Windows.Forms.Splitter
    Friend WithEvents PngButtonLableLong4 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents PngButtonLableLong3 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend WithEvents PngButtonLableLong2 As WC_PrintTemplate.PngButtonLableLong
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
End Class
