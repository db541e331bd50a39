<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucInfoWindow
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 데 사용되는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucInfoWindow))
        Me.imgArrow = New System.Windows.Forms.ImageList(Me.components)
        Me.imgWeather = New System.Windows.Forms.ImageList(Me.components)
        Me.imgPanUpDown = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.Timer_1000 = New System.Windows.Forms.Timer(Me.components)
        Me.pnlInfoDate = New System.Windows.Forms.Panel()
        Me.iconConfig = New System.Windows.Forms.Label()
        Me.iconWeather = New System.Windows.Forms.Label()
        Me.txtInfoWeather = New System.Windows.Forms.Label()
        Me.iconRefresh = New System.Windows.Forms.Label()
        Me.lblInfoToday = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.UcClock1 = New OMR_PRO.ucClock()
        Me.pnlInfoDate.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgArrow
        '
        Me.imgArrow.ImageStream = CType(resources.GetObject("imgArrow.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgArrow.TransparentColor = System.Drawing.Color.Transparent
        Me.imgArrow.Images.SetKeyName(0, "i1.gif")
        Me.imgArrow.Images.SetKeyName(1, "i3.gif")
        Me.imgArrow.Images.SetKeyName(2, "i2.gif")
        Me.imgArrow.Images.SetKeyName(3, "")
        Me.imgArrow.Images.SetKeyName(4, "")
        Me.imgArrow.Images.SetKeyName(5, "attend3.gif")
        Me.imgArrow.Images.SetKeyName(6, "0.gif")
        '
        'imgWeather
        '
        Me.imgWeather.ImageStream = CType(resources.GetObject("imgWeather.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgWeather.TransparentColor = System.Drawing.Color.Transparent
        Me.imgWeather.Images.SetKeyName(0, "")
        Me.imgWeather.Images.SetKeyName(1, "")
        Me.imgWeather.Images.SetKeyName(2, "")
        Me.imgWeather.Images.SetKeyName(3, "")
        Me.imgWeather.Images.SetKeyName(4, "")
        Me.imgWeather.Images.SetKeyName(5, "")
        '
        'imgPanUpDown
        '
        Me.imgPanUpDown.ImageStream = CType(resources.GetObject("imgPanUpDown.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgPanUpDown.TransparentColor = System.Drawing.Color.Transparent
        Me.imgPanUpDown.Images.SetKeyName(0, "pan.png")
        '
        'Timer_1000
        '
        Me.Timer_1000.Interval = 1000
        '
        'pnlInfoDate
        '
        Me.pnlInfoDate.Controls.Add(Me.iconConfig)
        Me.pnlInfoDate.Controls.Add(Me.iconWeather)
        Me.pnlInfoDate.Controls.Add(Me.txtInfoWeather)
        Me.pnlInfoDate.Controls.Add(Me.iconRefresh)
        Me.pnlInfoDate.Controls.Add(Me.lblInfoToday)
        Me.pnlInfoDate.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlInfoDate.Location = New System.Drawing.Point(0, 0)
        Me.pnlInfoDate.Name = "pnlInfoDate"
        Me.pnlInfoDate.Size = New System.Drawing.Size(200, 64)
        Me.pnlInfoDate.TabIndex = 15
        '
        'iconConfig
        '
        Me.iconConfig.Cursor = System.Windows.Forms.Cursors.Hand
        Me.iconConfig.Image = CType(resources.GetObject("iconConfig.Image"), System.Drawing.Image)
        Me.iconConfig.Location = New System.Drawing.Point(176, 12)
        Me.iconConfig.Name = "iconConfig"
        Me.iconConfig.Size = New System.Drawing.Size(16, 16)
        Me.iconConfig.TabIndex = 4
        Me.iconConfig.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'iconWeather
        '
        Me.iconWeather.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.iconWeather.ImageIndex = 5
        Me.iconWeather.ImageList = Me.imgWeather
        Me.iconWeather.Location = New System.Drawing.Point(8, 37)
        Me.iconWeather.Name = "iconWeather"
        Me.iconWeather.Size = New System.Drawing.Size(16, 16)
        Me.iconWeather.TabIndex = 2
        Me.iconWeather.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtInfoWeather
        '
        Me.txtInfoWeather.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtInfoWeather.ForeColor = System.Drawing.Color.Gray
        Me.txtInfoWeather.Location = New System.Drawing.Point(24, 40)
        Me.txtInfoWeather.Name = "txtInfoWeather"
        Me.txtInfoWeather.Size = New System.Drawing.Size(176, 16)
        Me.txtInfoWeather.TabIndex = 3
        Me.txtInfoWeather.Text = "오늘의 날씨"
        '
        'iconRefresh
        '
        Me.iconRefresh.Cursor = System.Windows.Forms.Cursors.Hand
        Me.iconRefresh.Image = CType(resources.GetObject("iconRefresh.Image"), System.Drawing.Image)
        Me.iconRefresh.Location = New System.Drawing.Point(157, 12)
        Me.iconRefresh.Name = "iconRefresh"
        Me.iconRefresh.Size = New System.Drawing.Size(16, 16)
        Me.iconRefresh.TabIndex = 1
        Me.iconRefresh.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblInfoToday
        '
        Me.lblInfoToday.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblInfoToday.ForeColor = System.Drawing.Color.Blue
        Me.lblInfoToday.Location = New System.Drawing.Point(8, 10)
        Me.lblInfoToday.Name = "lblInfoToday"
        Me.lblInfoToday.Size = New System.Drawing.Size(120, 24)
        Me.lblInfoToday.TabIndex = 0
        Me.lblInfoToday.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.UcClock1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 64)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Padding = New System.Windows.Forms.Padding(9, 0, 9, 0)
        Me.Panel1.Size = New System.Drawing.Size(200, 64)
        Me.Panel1.TabIndex = 34
        '
        'UcClock1
        '
        Me.UcClock1.BackColor = System.Drawing.Color.White
        Me.UcClock1.BackgroundImage = CType(resources.GetObject("UcClock1.BackgroundImage"), System.Drawing.Image)
        Me.UcClock1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcClock1.Location = New System.Drawing.Point(9, 0)
        Me.UcClock1.Name = "UcClock1"
        Me.UcClock1.Size = New System.Drawing.Size(182, 64)
        Me.UcClock1.TabIndex = 0
        '
        'ucInfoWindow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlInfoDate)
        Me.Name = "ucInfoWindow"
        Me.Size = New System.Drawing.Size(200, 810)
        Me.pnlInfoDate.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgArrow As ImageList
    Friend WithEvents imgWeather As ImageList
    Friend WithEvents imgPanUpDown As ImageList
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents Timer_1000 As Timer
    Friend WithEvents pnlInfoDate As Panel
    Friend WithEvents iconConfig As Label
    Friend WithEvents iconWeather As Label
    Friend WithEvents txtInfoWeather As Label
    Friend WithEvents iconRefresh As Label
    Friend WithEvents lblInfoToday As Label
    Friend WithEvents Panel1 As Panel
    Friend WithEvents UcClock1 As ucClock
End Class
