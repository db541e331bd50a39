<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucClock
    Inherits System.Windows.Forms.UserControl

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucClock))
        Me.imgNumbers = New System.Windows.Forms.ImageList(Me.components)
        Me.txtHour10 = New System.Windows.Forms.Label()
        Me.txtHour1 = New System.Windows.Forms.Label()
        Me.txtMin10 = New System.Windows.Forms.Label()
        Me.txtMin1 = New System.Windows.Forms.Label()
        Me.txtSpliter = New System.Windows.Forms.Label()
        Me.Timer_1000 = New System.Windows.Forms.Timer(Me.components)
        Me.txtPM = New System.Windows.Forms.Label()
        Me.txtAM = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'imgNumbers
        '
        Me.imgNumbers.ImageStream = CType(resources.GetObject("imgNumbers.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgNumbers.TransparentColor = System.Drawing.Color.Transparent
        Me.imgNumbers.Images.SetKeyName(0, "0.png")
        Me.imgNumbers.Images.SetKeyName(1, "1.png")
        Me.imgNumbers.Images.SetKeyName(2, "2.png")
        Me.imgNumbers.Images.SetKeyName(3, "3.png")
        Me.imgNumbers.Images.SetKeyName(4, "4.png")
        Me.imgNumbers.Images.SetKeyName(5, "5.png")
        Me.imgNumbers.Images.SetKeyName(6, "6.png")
        Me.imgNumbers.Images.SetKeyName(7, "7.png")
        Me.imgNumbers.Images.SetKeyName(8, "8.png")
        Me.imgNumbers.Images.SetKeyName(9, "9.png")
        '
        'txtHour10
        '
        Me.txtHour10.BackColor = System.Drawing.Color.Transparent
        Me.txtHour10.ImageIndex = 9
        Me.txtHour10.ImageList = Me.imgNumbers
        Me.txtHour10.Location = New System.Drawing.Point(56, 12)
        Me.txtHour10.Name = "txtHour10"
        Me.txtHour10.Size = New System.Drawing.Size(20, 40)
        Me.txtHour10.TabIndex = 5
        Me.txtHour10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtHour1
        '
        Me.txtHour1.BackColor = System.Drawing.Color.Transparent
        Me.txtHour1.ImageIndex = 9
        Me.txtHour1.ImageList = Me.imgNumbers
        Me.txtHour1.Location = New System.Drawing.Point(75, 12)
        Me.txtHour1.Name = "txtHour1"
        Me.txtHour1.Size = New System.Drawing.Size(20, 40)
        Me.txtHour1.TabIndex = 5
        Me.txtHour1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMin10
        '
        Me.txtMin10.BackColor = System.Drawing.Color.Transparent
        Me.txtMin10.ImageIndex = 0
        Me.txtMin10.ImageList = Me.imgNumbers
        Me.txtMin10.Location = New System.Drawing.Point(120, 12)
        Me.txtMin10.Name = "txtMin10"
        Me.txtMin10.Size = New System.Drawing.Size(20, 40)
        Me.txtMin10.TabIndex = 5
        Me.txtMin10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMin1
        '
        Me.txtMin1.BackColor = System.Drawing.Color.Transparent
        Me.txtMin1.ImageIndex = 9
        Me.txtMin1.ImageList = Me.imgNumbers
        Me.txtMin1.Location = New System.Drawing.Point(140, 12)
        Me.txtMin1.Name = "txtMin1"
        Me.txtMin1.Size = New System.Drawing.Size(20, 40)
        Me.txtMin1.TabIndex = 5
        Me.txtMin1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtSpliter
        '
        Me.txtSpliter.BackColor = System.Drawing.Color.Transparent
        Me.txtSpliter.Image = CType(resources.GetObject("txtSpliter.Image"), System.Drawing.Image)
        Me.txtSpliter.Location = New System.Drawing.Point(99, 12)
        Me.txtSpliter.Name = "txtSpliter"
        Me.txtSpliter.Size = New System.Drawing.Size(20, 40)
        Me.txtSpliter.TabIndex = 5
        Me.txtSpliter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Timer_1000
        '
        Me.Timer_1000.Interval = 1000
        '
        'txtPM
        '
        Me.txtPM.BackColor = System.Drawing.Color.Transparent
        Me.txtPM.Image = CType(resources.GetObject("txtPM.Image"), System.Drawing.Image)
        Me.txtPM.Location = New System.Drawing.Point(8, 12)
        Me.txtPM.Name = "txtPM"
        Me.txtPM.Size = New System.Drawing.Size(27, 16)
        Me.txtPM.TabIndex = 5
        Me.txtPM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtAM
        '
        Me.txtAM.BackColor = System.Drawing.Color.Transparent
        Me.txtAM.Image = CType(resources.GetObject("txtAM.Image"), System.Drawing.Image)
        Me.txtAM.Location = New System.Drawing.Point(8, 36)
        Me.txtAM.Name = "txtAM"
        Me.txtAM.Size = New System.Drawing.Size(27, 16)
        Me.txtAM.TabIndex = 5
        Me.txtAM.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ucClock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.Controls.Add(Me.txtMin1)
        Me.Controls.Add(Me.txtMin10)
        Me.Controls.Add(Me.txtSpliter)
        Me.Controls.Add(Me.txtHour1)
        Me.Controls.Add(Me.txtAM)
        Me.Controls.Add(Me.txtPM)
        Me.Controls.Add(Me.txtHour10)
        Me.Name = "ucClock"
        Me.Size = New System.Drawing.Size(182, 64)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgNumbers As System.Windows.Forms.ImageList
    Friend WithEvents txtHour10 As System.Windows.Forms.Label
    Friend WithEvents txtHour1 As System.Windows.Forms.Label
    Friend WithEvents txtMin10 As System.Windows.Forms.Label
    Friend WithEvents txtMin1 As System.Windows.Forms.Label
    Friend WithEvents txtSpliter As System.Windows.Forms.Label
    Friend WithEvents Timer_1000 As System.Windows.Forms.Timer
    Friend WithEvents txtPM As System.Windows.Forms.Label
    Friend WithEvents txtAM As System.Windows.Forms.Label

End Class
