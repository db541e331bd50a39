<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAlwaysSubject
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAlwaysSubject))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.chkScore = New System.Windows.Forms.CheckBox()
        Me.txtSubjectName = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOk = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnExit = New NControlLibrary3.VistaControls.VistaButton()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.chkScore)
        Me.Panel1.Controls.Add(Me.txtSubjectName)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(8, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 120)
        Me.Panel1.TabIndex = 7
        '
        'chkScore
        '
        Me.chkScore.AutoSize = True
        Me.chkScore.Location = New System.Drawing.Point(128, 88)
        Me.chkScore.Name = "chkScore"
        Me.chkScore.Size = New System.Drawing.Size(72, 16)
        Me.chkScore.TabIndex = 3
        Me.chkScore.Text = "조정점수"
        Me.chkScore.UseVisualStyleBackColor = True
        '
        'txtSubjectName
        '
        Me.txtSubjectName.fnSetEnterToTabTF = False
        Me.txtSubjectName.ForeColor = System.Drawing.Color.Black
        Me.txtSubjectName.InputAutoComma = False
        Me.txtSubjectName.InputDecimalPoint = False
        Me.txtSubjectName.InputMinus = False
        Me.txtSubjectName.InputNumber = False
        Me.txtSubjectName.InputPlus = False
        Me.txtSubjectName.InputRequire = False
        Me.txtSubjectName.Location = New System.Drawing.Point(128, 56)
        Me.txtSubjectName.MaxLength = 15
        Me.txtSubjectName.Name = "txtSubjectName"
        Me.txtSubjectName.SetBackColorChange = True
        Me.txtSubjectName.Size = New System.Drawing.Size(224, 21)
        Me.txtSubjectName.TabIndex = 0
        Me.txtSubjectName.TextDefault = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 56)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "과목:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "과목명을 입력하여 주세요."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnOk
        '
        Me.btnOk.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnOk.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Blue
        Me.btnOk.Location = New System.Drawing.Point(192, 134)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.SetImageXGap = 0
        Me.btnOk.SetImageYGap = 0
        Me.btnOk.SetXGap = 0
        Me.btnOk.SetYGap = 0
        Me.btnOk.Size = New System.Drawing.Size(88, 24)
        Me.btnOk.TabIndex = 8
        Me.btnOk.Text = "확인"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnExit.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Blue
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(288, 134)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.SetImageXGap = 0
        Me.btnExit.SetImageYGap = 0
        Me.btnExit.SetXGap = 0
        Me.btnExit.SetYGap = 0
        Me.btnExit.Size = New System.Drawing.Size(88, 24)
        Me.btnExit.TabIndex = 9
        Me.btnExit.Text = "창 닫기"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmAlwaysSubject
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(384, 165)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAlwaysSubject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "과목 등록"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents chkScore As System.Windows.Forms.CheckBox
    Friend txtSubjectName As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents btnOk As NControlLibrary3.VistaControls.VistaButton
    Public btnExit As NControlLibrary3.VistaControls.VistaButton
End Class
