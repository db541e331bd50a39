''' <summary>
''' 메인 창 안에 탭으로 열리는 MDI 자식 폼의 기본형. 위쪽 버튼 줄(pnlMenuOutLine 안의 Panel1)과
''' 아래쪽 상태 표시줄(ToolStripStatusLabel1)을 가진다.
''' </summary>
Public Class _00frmChildForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Nothing in InitializeComponent assigns components, so Dispose only disposes it when
    ''' something else fills it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    Friend WithEvents pnlMenuOutLine As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel

    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    ' frmMain은 닫히는 자식 폼의 탭을 MdiChildActivate에서 지우지만, Mono는 자식 폼이 닫힐 때
    ' 그 이벤트를 올리지 않으므로 이 폼 이름의 탭을 여기서 지운다.
    Protected Overrides Sub OnFormClosed(e As System.Windows.Forms.FormClosedEventArgs)
        Dim main As frmMain = TryCast(Me.MdiParent, frmMain)
        ' Tabs are looked up by the form's Name, so each child's tab must be keyed by that name.
        ' TryCast leaves main as Nothing when the parent is not a frmMain, and nothing is removed
        ' when no tab matches.
        If main IsNot Nothing AndAlso main.tcChildeForm.TabPages(Me.Name) IsNot Nothing Then main.tcChildeForm.TabPages(Me.Name).Dispose()
        ' The base call comes after the tab is removed, so FormClosed handlers run with the tab
        ' already gone.
        MyBase.OnFormClosed(e)
    End Sub

    Private Sub InitializeComponent()
        Me.pnlMenuOutLine = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.pnlMenuOutLine.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlMenuOutLine
        '
        Me.pnlMenuOutLine.Controls.Add(Me.Panel1)
        Me.pnlMenuOutLine.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMenuOutLine.Location = New System.Drawing.Point(0, 0)
        Me.pnlMenuOutLine.Name = "pnlMenuOutLine"
        Me.pnlMenuOutLine.Size = New System.Drawing.Size(992, 30)
        '
        'Panel1
        '
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(992, 30)
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 543)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(992, 22)
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(0, 17)
        '
        '_00frmChildForm
        '
        Me.ClientSize = New System.Drawing.Size(992, 565)
        Me.Controls.Add(Me.pnlMenuOutLine)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Name = "_00frmChildForm"
        Me.pnlMenuOutLine.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
