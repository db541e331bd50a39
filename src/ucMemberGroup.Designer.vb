<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucMemberGroup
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucMemberGroup))
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.pnlMemberGroupInfo = New NControlLibrary3.VistaControls.NgPanel()
        Me.lblMemberGroupInfo = New System.Windows.Forms.Label()
        Me.tvMemberGroup = New System.Windows.Forms.TreeView()
        Me.pnlMemberGroupInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "tree0.gif")
        Me.imgIcon.Images.SetKeyName(1, "tree1.gif")
        Me.imgIcon.Images.SetKeyName(2, "tree2.gif")
        Me.imgIcon.Images.SetKeyName(3, "tree3.gif")
        Me.imgIcon.Images.SetKeyName(4, "tree4.gif")
        Me.imgIcon.Images.SetKeyName(5, "tree5.gif")
        Me.imgIcon.Images.SetKeyName(6, "tree6.gif")
        Me.imgIcon.Images.SetKeyName(7, "tree7.gif")
        '
        'pnlMemberGroupInfo
        '
        Me.pnlMemberGroupInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlMemberGroupInfo.Controls.Add(Me.lblMemberGroupInfo)
        Me.pnlMemberGroupInfo.Location = New System.Drawing.Point(8, 256)
        Me.pnlMemberGroupInfo.Name = "pnlMemberGroupInfo"
        Me.pnlMemberGroupInfo.Size = New System.Drawing.Size(216, 32)
        Me.pnlMemberGroupInfo.Style3D = False
        Me.pnlMemberGroupInfo.StyleNo = False
        Me.pnlMemberGroupInfo.StyleNoOutLine = False
        Me.pnlMemberGroupInfo.StyleToolBar = False
        Me.pnlMemberGroupInfo.TabIndex = 6
        Me.pnlMemberGroupInfo.Visible = False
        '
        'lblMemberGroupInfo
        '
        Me.lblMemberGroupInfo.BackColor = System.Drawing.Color.Transparent
        Me.lblMemberGroupInfo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lblMemberGroupInfo.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblMemberGroupInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblMemberGroupInfo.Name = "lblMemberGroupInfo"
        Me.lblMemberGroupInfo.Size = New System.Drawing.Size(216, 32)
        Me.lblMemberGroupInfo.TabIndex = 0
        Me.lblMemberGroupInfo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'tvMemberGroup
        '
        Me.tvMemberGroup.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tvMemberGroup.FullRowSelect = True
        Me.tvMemberGroup.HideSelection = False
        Me.tvMemberGroup.ImageIndex = 0
        Me.tvMemberGroup.ImageList = Me.imgIcon
        Me.tvMemberGroup.Location = New System.Drawing.Point(0, 0)
        Me.tvMemberGroup.Name = "tvMemberGroup"
        Me.tvMemberGroup.SelectedImageIndex = 0
        Me.tvMemberGroup.Size = New System.Drawing.Size(232, 296)
        Me.tvMemberGroup.TabIndex = 5
        '
        'ucMemberGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlMemberGroupInfo)
        Me.Controls.Add(Me.tvMemberGroup)
        Me.Name = "ucMemberGroup"
        Me.Size = New System.Drawing.Size(232, 296)
        Me.pnlMemberGroupInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend pnlMemberGroupInfo As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents lblMemberGroupInfo As System.Windows.Forms.Label
    Private WithEvents tvMemberGroup As System.Windows.Forms.TreeView
End Class
