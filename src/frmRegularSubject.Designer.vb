<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRegularSubject
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegularSubject))
        Me.pnlUnit = New System.Windows.Forms.Panel()
        Me.rdoType2 = New System.Windows.Forms.RadioButton()
        Me.rdoType3 = New System.Windows.Forms.RadioButton()
        Me.rdoType1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtSubjectName = New NControlLibrary3.VistaControls.VistaBox()
        Me.chkScore = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtCode = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnOk = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnExit = New NControlLibrary3.VistaControls.VistaButton()
        Me.pnlUnit.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlUnit
        '
        Me.pnlUnit.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlUnit.Controls.Add(Me.rdoType2)
        Me.pnlUnit.Controls.Add(Me.rdoType3)
        Me.pnlUnit.Controls.Add(Me.rdoType1)
        Me.pnlUnit.Controls.Add(Me.Label4)
        Me.pnlUnit.Controls.Add(Me.txtSubjectName)
        Me.pnlUnit.Controls.Add(Me.chkScore)
        Me.pnlUnit.Controls.Add(Me.Label1)
        Me.pnlUnit.Controls.Add(Me.txtCode)
        Me.pnlUnit.Controls.Add(Me.Label3)
        Me.pnlUnit.Controls.Add(Me.Label2)
        Me.pnlUnit.Location = New System.Drawing.Point(8, 7)
        Me.pnlUnit.Name = "pnlUnit"
        Me.pnlUnit.Size = New System.Drawing.Size(369, 200)
        Me.pnlUnit.TabIndex = 8
        '
        'rdoType2
        '
        Me.rdoType2.BackColor = System.Drawing.Color.Transparent
        Me.rdoType2.ForeColor = System.Drawing.Color.Blue
        Me.rdoType2.Location = New System.Drawing.Point(240, 112)
        Me.rdoType2.Name = "rdoType2"
        Me.rdoType2.Size = New System.Drawing.Size(112, 24)
        Me.rdoType2.TabIndex = 9
        Me.rdoType2.Text = "경찰(경행경채)"
        Me.rdoType2.UseVisualStyleBackColor = False
        '
        'rdoType3
        '
        Me.rdoType3.BackColor = System.Drawing.Color.Transparent
        Me.rdoType3.ForeColor = System.Drawing.Color.Green
        Me.rdoType3.Location = New System.Drawing.Point(128, 137)
        Me.rdoType3.Name = "rdoType3"
        Me.rdoType3.Size = New System.Drawing.Size(64, 24)
        Me.rdoType3.TabIndex = 8
        Me.rdoType3.Text = "공무원"
        Me.rdoType3.UseVisualStyleBackColor = False
        '
        'rdoType1
        '
        Me.rdoType1.BackColor = System.Drawing.Color.Transparent
        Me.rdoType1.Checked = True
        Me.rdoType1.ForeColor = System.Drawing.Color.Blue
        Me.rdoType1.Location = New System.Drawing.Point(128, 112)
        Me.rdoType1.Name = "rdoType1"
        Me.rdoType1.Size = New System.Drawing.Size(112, 24)
        Me.rdoType1.TabIndex = 7
        Me.rdoType1.TabStop = True
        Me.rdoType1.Text = "경찰(일반공채)"
        Me.rdoType1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "구분:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.txtSubjectName.Location = New System.Drawing.Point(128, 48)
        Me.txtSubjectName.MaxLength = 15
        Me.txtSubjectName.Name = "txtSubjectName"
        Me.txtSubjectName.SetBackColorChange = True
        Me.txtSubjectName.Size = New System.Drawing.Size(224, 21)
        Me.txtSubjectName.TabIndex = 0
        Me.txtSubjectName.TextDefault = ""
        '
        'chkScore
        '
        Me.chkScore.AutoSize = True
        Me.chkScore.Location = New System.Drawing.Point(128, 169)
        Me.chkScore.Name = "chkScore"
        Me.chkScore.Size = New System.Drawing.Size(72, 16)
        Me.chkScore.TabIndex = 2
        Me.chkScore.Text = "조정점수"
        Me.chkScore.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "과목:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCode
        '
        Me.txtCode.fnSetEnterToTabTF = False
        Me.txtCode.ForeColor = System.Drawing.Color.Black
        Me.txtCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtCode.InputAutoComma = False
        Me.txtCode.InputDecimalPoint = False
        Me.txtCode.InputMinus = False
        Me.txtCode.InputNumber = True
        Me.txtCode.InputPlus = False
        Me.txtCode.InputRequire = False
        Me.txtCode.Location = New System.Drawing.Point(128, 80)
        Me.txtCode.MaxLength = 2
        Me.txtCode.Name = "txtCode"
        Me.txtCode.SetBackColorChange = True
        Me.txtCode.Size = New System.Drawing.Size(224, 21)
        Me.txtCode.TabIndex = 1
        Me.txtCode.TextDefault = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "코드:"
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
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.SumiAndWhiteStyle
        Me.btnOk.Location = New System.Drawing.Point(192, 213)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.SetImageXGap = 0
        Me.btnOk.SetImageYGap = 0
        Me.btnOk.SetXGap = 0
        Me.btnOk.SetYGap = 0
        Me.btnOk.Size = New System.Drawing.Size(88, 24)
        Me.btnOk.TabIndex = 9
        Me.btnOk.Text = "확인"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.SumiAndWhiteStyle
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(288, 213)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.SetImageXGap = 0
        Me.btnExit.SetImageYGap = 0
        Me.btnExit.SetXGap = 0
        Me.btnExit.SetYGap = 0
        Me.btnExit.Size = New System.Drawing.Size(88, 24)
        Me.btnExit.TabIndex = 10
        Me.btnExit.Text = "창 닫기"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'frmRegularSubject
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(384, 245)
        Me.Controls.Add(Me.pnlUnit)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnExit)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegularSubject"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "과목 등록"
        Me.pnlUnit.ResumeLayout(False)
        Me.pnlUnit.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlUnit As System.Windows.Forms.Panel
    Friend WithEvents rdoType2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoType3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoType1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend txtSubjectName As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents chkScore As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend txtCode As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Public WithEvents btnOk As NControlLibrary3.VistaControls.VistaButton
    Public btnExit As NControlLibrary3.VistaControls.VistaButton
End Class
