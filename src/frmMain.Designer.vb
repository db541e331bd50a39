<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.tsLarge = New System.Windows.Forms.ToolStrip()
        Me.tsbMemberInfo = New System.Windows.Forms.ToolStripButton()
        Me.tsbCaldaTia = New System.Windows.Forms.ToolStripButton()
        Me.tsbRegularExample = New System.Windows.Forms.ToolStripButton()
        Me.tsbConfig = New System.Windows.Forms.ToolStripButton()
        Me.tsbExit = New System.Windows.Forms.ToolStripButton()
        Me.tsbManual = New System.Windows.Forms.ToolStripButton()
        Me.tsbTalnemexHelp = New System.Windows.Forms.ToolStripButton()
        Me.tcChildeForm = New System.Windows.Forms.TabControl()
        Me.tsLarge.SuspendLayout()
        Me.SuspendLayout()
        '
        'statusStrip1
        '
        Me.statusStrip1.Location = New System.Drawing.Point(0, 679)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New System.Drawing.Size(1286, 22)
        Me.statusStrip1.TabIndex = 31
        Me.statusStrip1.Text = "statusStrip1"
        '
        'tsLarge
        '
        Me.tsLarge.AllowMerge = False
        Me.tsLarge.BackgroundImage = CType(resources.GetObject("tsLarge.BackgroundImage"), System.Drawing.Image)
        Me.tsLarge.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbMemberInfo, Me.tsbCaldaTia, Me.tsbRegularExample, Me.tsbConfig, Me.tsbExit, Me.tsbManual, Me.tsbTalnemexHelp})
        Me.tsLarge.Location = New System.Drawing.Point(0, 0)
        Me.tsLarge.Name = "tsLarge"
        Me.tsLarge.Size = New System.Drawing.Size(1286, 62)
        Me.tsLarge.TabIndex = 30
        Me.tsLarge.TabStop = True
        Me.tsLarge.Text = "ToolStrip1"
        '
        'tsbMemberInfo
        '
        Me.tsbMemberInfo.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.tsbMemberInfo.ForeColor = System.Drawing.Color.White
        Me.tsbMemberInfo.Image = CType(resources.GetObject("tsbMemberInfo.Image"), System.Drawing.Image)
        Me.tsbMemberInfo.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbMemberInfo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbMemberInfo.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbMemberInfo.Name = "tsbMemberInfo"
        Me.tsbMemberInfo.Size = New System.Drawing.Size(59, 60)
        Me.tsbMemberInfo.Text = "원생관리"
        Me.tsbMemberInfo.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbCaldaTia
        '
        Me.tsbCaldaTia.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.tsbCaldaTia.ForeColor = System.Drawing.Color.White
        Me.tsbCaldaTia.Image = CType(resources.GetObject("tsbCaldaTia.Image"), System.Drawing.Image)
        Me.tsbCaldaTia.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbCaldaTia.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbCaldaTia.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbCaldaTia.Name = "tsbCaldaTia"
        Me.tsbCaldaTia.Size = New System.Drawing.Size(59, 60)
        Me.tsbCaldaTia.Text = "상시시험"
        Me.tsbCaldaTia.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbRegularExample
        '
        Me.tsbRegularExample.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.tsbRegularExample.ForeColor = System.Drawing.Color.White
        Me.tsbRegularExample.Image = CType(resources.GetObject("tsbRegularExample.Image"), System.Drawing.Image)
        Me.tsbRegularExample.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbRegularExample.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbRegularExample.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbRegularExample.Name = "tsbRegularExample"
        Me.tsbRegularExample.Size = New System.Drawing.Size(59, 60)
        Me.tsbRegularExample.Text = "정시시험"
        Me.tsbRegularExample.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbConfig
        '
        Me.tsbConfig.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.tsbConfig.ForeColor = System.Drawing.Color.White
        Me.tsbConfig.Image = CType(resources.GetObject("tsbConfig.Image"), System.Drawing.Image)
        Me.tsbConfig.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbConfig.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbConfig.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbConfig.Name = "tsbConfig"
        Me.tsbConfig.Size = New System.Drawing.Size(59, 60)
        Me.tsbConfig.Text = "환경설정"
        Me.tsbConfig.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbExit
        '
        Me.tsbExit.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.tsbExit.ForeColor = System.Drawing.Color.White
        Me.tsbExit.Image = CType(resources.GetObject("tsbExit.Image"), System.Drawing.Image)
        Me.tsbExit.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbExit.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbExit.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbExit.Name = "tsbExit"
        Me.tsbExit.Size = New System.Drawing.Size(59, 60)
        Me.tsbExit.Text = "종료"
        Me.tsbExit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbManual
        '
        Me.tsbManual.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbManual.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.tsbManual.ForeColor = System.Drawing.Color.White
        Me.tsbManual.Image = CType(resources.GetObject("tsbManual.Image"), System.Drawing.Image)
        Me.tsbManual.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbManual.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbManual.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbManual.Name = "tsbManual"
        Me.tsbManual.Size = New System.Drawing.Size(59, 60)
        Me.tsbManual.Text = "원격지원"
        Me.tsbManual.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tsbTalnemexHelp
        '
        Me.tsbTalnemexHelp.Alignment = System.Windows.Forms.ToolStripItemAlignment.Right
        Me.tsbTalnemexHelp.Font = New System.Drawing.Font("돋움", 9.0!)
        Me.tsbTalnemexHelp.ForeColor = System.Drawing.Color.White
        Me.tsbTalnemexHelp.Image = CType(resources.GetObject("tsbTalnemexHelp.Image"), System.Drawing.Image)
        Me.tsbTalnemexHelp.ImageScaling = System.Windows.Forms.ToolStripItemImageScaling.None
        Me.tsbTalnemexHelp.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.tsbTalnemexHelp.Margin = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.tsbTalnemexHelp.Name = "tsbTalnemexHelp"
        Me.tsbTalnemexHelp.Size = New System.Drawing.Size(59, 60)
        Me.tsbTalnemexHelp.Text = "메뉴얼"
        Me.tsbTalnemexHelp.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageAboveText
        '
        'tcChildeForm
        '
        Me.tcChildeForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.tcChildeForm.Location = New System.Drawing.Point(0, 62)
        Me.tcChildeForm.Name = "tcChildeForm"
        Me.tcChildeForm.SelectedIndex = 0
        Me.tcChildeForm.Size = New System.Drawing.Size(1286, 23)
        Me.tcChildeForm.TabIndex = 39
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1286, 701)
        Me.Controls.Add(Me.tcChildeForm)
        Me.Controls.Add(Me.tsLarge)
        Me.Controls.Add(Me.statusStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OMR프로"
        Me.tsLarge.ResumeLayout(False)
        Me.tsLarge.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents tsLarge As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbMemberInfo As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCaldaTia As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbRegularExample As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbConfig As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbExit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbTalnemexHelp As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbManual As System.Windows.Forms.ToolStripButton
    Friend WithEvents tcChildeForm As System.Windows.Forms.TabControl
End Class
