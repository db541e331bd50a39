<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMiniButton
    Inherits System.Windows.Forms.UserControl

    'UserControl은 구성 요소 목록을 정리하는 데 사용되는 Dispose를 재정의합니다.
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

    'Windows Form 디자이너에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Windows Form 디자이너에 필요합니다.
    '수정하려면 Windows Form 디자이너를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucMiniButton))
        Me.btnMyButtons = New System.Windows.Forms.Label()
        Me.imgButtons = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'btnMyButtons
        '
        Me.btnMyButtons.BackColor = System.Drawing.Color.Transparent
        Me.btnMyButtons.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnMyButtons.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnMyButtons.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.btnMyButtons.ForeColor = System.Drawing.Color.Black
        Me.btnMyButtons.ImageIndex = 0
        Me.btnMyButtons.ImageList = Me.imgButtons
        Me.btnMyButtons.Location = New System.Drawing.Point(0, 0)
        Me.btnMyButtons.Margin = New System.Windows.Forms.Padding(0)
        Me.btnMyButtons.Name = "btnMyButtons"
        Me.btnMyButtons.Size = New System.Drawing.Size(60, 30)
        Me.btnMyButtons.TabIndex = 6
        Me.btnMyButtons.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'imgButtons
        '
        Me.imgButtons.ImageStream = CType(resources.GetObject("imgButtons.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgButtons.TransparentColor = System.Drawing.Color.Transparent
        Me.imgButtons.Images.SetKeyName(0, "button.png")
        Me.imgButtons.Images.SetKeyName(1, "hover_1.png")
        Me.imgButtons.Images.SetKeyName(2, "hover_2.png")
        Me.imgButtons.Images.SetKeyName(3, "hover_3.png")
        Me.imgButtons.Images.SetKeyName(4, "hover_4.png")
        Me.imgButtons.Images.SetKeyName(5, "hover_5.png")
        Me.imgButtons.Images.SetKeyName(6, "click_1.png")
        Me.imgButtons.Images.SetKeyName(7, "click_2.png")
        Me.imgButtons.Images.SetKeyName(8, "click_3.png")
        Me.imgButtons.Images.SetKeyName(9, "click_4.png")
        Me.imgButtons.Images.SetKeyName(10, "click_5.png")
        '
        'ucMiniButton
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnMyButtons)
        Me.Name = "ucMiniButton"
        Me.Size = New System.Drawing.Size(60, 30)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnMyButtons As System.Windows.Forms.Label
    Friend WithEvents imgButtons As System.Windows.Forms.ImageList
End Class
