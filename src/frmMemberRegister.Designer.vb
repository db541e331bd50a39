<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemberRegister
    Inherits OMR_PRO._00frmShowDialog

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMemberRegister))
        Me.pnlInfo1 = New NControlLibrary3.VistaControls.NgPanel()
        Me.txtMemo = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.chkMobileWeb = New System.Windows.Forms.CheckBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.ucMemberMobile = New NControlLibrary3.NControlPhoneValue()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnCardModify = New NControlLibrary3.NControlMiniButton()
        Me.btnTeacherModify = New NControlLibrary3.NControlMiniButton()
        Me.cboGraduateDiv = New System.Windows.Forms.ComboBox()
        Me.nudGrade = New System.Windows.Forms.NumericUpDown()
        Me.txtMemberName = New NControlLibrary3.VistaControls.VistaBox()
        Me.cboGroup = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnLevelModify = New NControlLibrary3.NControlMiniButton()
        Me.cboSex = New System.Windows.Forms.ComboBox()
        Me.lblJumin = New System.Windows.Forms.Label()
        Me.pnlInfo1.SuspendLayout()
        CType(Me.nudGrade, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(392, 256)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(488, 256)
        '
        'pnlInfo1
        '
        Me.pnlInfo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlInfo1.Controls.Add(Me.cboSex)
        Me.pnlInfo1.Controls.Add(Me.lblJumin)
        Me.pnlInfo1.Controls.Add(Me.txtMemo)
        Me.pnlInfo1.Controls.Add(Me.Label5)
        Me.pnlInfo1.Controls.Add(Me.chkMobileWeb)
        Me.pnlInfo1.Controls.Add(Me.Label4)
        Me.pnlInfo1.Controls.Add(Me.ucMemberMobile)
        Me.pnlInfo1.Controls.Add(Me.Label2)
        Me.pnlInfo1.Controls.Add(Me.btnCardModify)
        Me.pnlInfo1.Controls.Add(Me.btnTeacherModify)
        Me.pnlInfo1.Controls.Add(Me.cboGraduateDiv)
        Me.pnlInfo1.Controls.Add(Me.nudGrade)
        Me.pnlInfo1.Controls.Add(Me.txtMemberName)
        Me.pnlInfo1.Controls.Add(Me.cboGroup)
        Me.pnlInfo1.Controls.Add(Me.Label3)
        Me.pnlInfo1.Controls.Add(Me.Label1)
        Me.pnlInfo1.Controls.Add(Me.btnLevelModify)
        Me.pnlInfo1.Location = New System.Drawing.Point(8, 8)
        Me.pnlInfo1.Name = "pnlInfo1"
        Me.pnlInfo1.Size = New System.Drawing.Size(568, 240)
        Me.pnlInfo1.Style3D = True
        Me.pnlInfo1.StyleNo = False
        Me.pnlInfo1.StyleNoOutLine = False
        Me.pnlInfo1.StyleToolBar = False
        Me.pnlInfo1.TabIndex = 6
        '
        'txtMemo
        '
        Me.txtMemo.AcceptsReturn = True
        Me.txtMemo.BackColor = System.Drawing.SystemColors.Window
        Me.txtMemo.fnSetEnterToTabTF = False
        Me.txtMemo.ForeColor = System.Drawing.Color.Black
        Me.txtMemo.InputAutoComma = False
        Me.txtMemo.InputDecimalPoint = False
        Me.txtMemo.InputMinus = False
        Me.txtMemo.InputNumber = False
        Me.txtMemo.InputPlus = False
        Me.txtMemo.InputRequire = False
        Me.txtMemo.Location = New System.Drawing.Point(112, 168)
        Me.txtMemo.MaxLength = 50
        Me.txtMemo.Multiline = True
        Me.txtMemo.Name = "txtMemo"
        Me.txtMemo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtMemo.SetBackColorChange = True
        Me.txtMemo.Size = New System.Drawing.Size(448, 48)
        Me.txtMemo.TabIndex = 5
        Me.txtMemo.TextDefault = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 176)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 23)
        Me.Label5.TabIndex = 40
        Me.Label5.Text = "간단메모:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chkMobileWeb
        '
        Me.chkMobileWeb.AutoSize = True
        Me.chkMobileWeb.Location = New System.Drawing.Point(113, 148)
        Me.chkMobileWeb.Name = "chkMobileWeb"
        Me.chkMobileWeb.Size = New System.Drawing.Size(15, 14)
        Me.chkMobileWeb.TabIndex = 4
        Me.chkMobileWeb.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 144)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 23)
        Me.Label4.TabIndex = 38
        Me.Label4.Text = "모바일여부:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ucMemberMobile
        '
        Me.ucMemberMobile.BackColor = System.Drawing.Color.Transparent
        Me.ucMemberMobile.fnNumberType = NControlLibrary3.NControlPhoneValue.InputType.PhoneNumber
        Me.ucMemberMobile.fnReadOnly = False
        Me.ucMemberMobile.fnSetEnterToTabTF = False
        Me.ucMemberMobile.fnSetLocalCodeDirectTF = False
        Me.ucMemberMobile.fnSetNumber = "010--"
        Me.ucMemberMobile.Location = New System.Drawing.Point(112, 49)
        Me.ucMemberMobile.Name = "ucMemberMobile"
        Me.ucMemberMobile.NumberType = NControlLibrary3.NControlPhoneValue.InputType.PhoneNumber
        Me.ucMemberMobile.SetNumber = "010--"
        Me.ucMemberMobile.Size = New System.Drawing.Size(200, 23)
        Me.ucMemberMobile.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 36
        Me.Label2.Text = "전화번호:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnCardModify
        '
        Me.btnCardModify.BackColor = System.Drawing.SystemColors.Control
        Me.btnCardModify.BackgroundImage = CType(resources.GetObject("btnCardModify.BackgroundImage"), System.Drawing.Image)
        Me.btnCardModify.ButtonEnabled = True
        Me.btnCardModify.ButtonType = NControlLibrary3.NControlMiniButton.ButonType.Normal
        Me.btnCardModify.ButtonType2 = NControlLibrary3.NControlMiniButton.ButonTypeText.Normal
        Me.btnCardModify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCardModify.Location = New System.Drawing.Point(591, 49)
        Me.btnCardModify.Name = "btnCardModify"
        Me.btnCardModify.Size = New System.Drawing.Size(40, 21)
        Me.btnCardModify.TabIndex = 20
        '
        'btnTeacherModify
        '
        Me.btnTeacherModify.BackColor = System.Drawing.SystemColors.Control
        Me.btnTeacherModify.BackgroundImage = CType(resources.GetObject("btnTeacherModify.BackgroundImage"), System.Drawing.Image)
        Me.btnTeacherModify.ButtonEnabled = True
        Me.btnTeacherModify.ButtonType = NControlLibrary3.NControlMiniButton.ButonType.Normal
        Me.btnTeacherModify.ButtonType2 = NControlLibrary3.NControlMiniButton.ButonTypeText.Normal
        Me.btnTeacherModify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnTeacherModify.Location = New System.Drawing.Point(591, 81)
        Me.btnTeacherModify.Name = "btnTeacherModify"
        Me.btnTeacherModify.Size = New System.Drawing.Size(40, 21)
        Me.btnTeacherModify.TabIndex = 23
        '
        'cboGraduateDiv
        '
        Me.cboGraduateDiv.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGraduateDiv.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboGraduateDiv.FormattingEnabled = True
        Me.cboGraduateDiv.Location = New System.Drawing.Point(600, 113)
        Me.cboGraduateDiv.Name = "cboGraduateDiv"
        Me.cboGraduateDiv.Size = New System.Drawing.Size(72, 21)
        Me.cboGraduateDiv.TabIndex = 26
        '
        'nudGrade
        '
        Me.nudGrade.Location = New System.Drawing.Point(600, 177)
        Me.nudGrade.Maximum = New Decimal(New Integer() {12, 0, 0, 0})
        Me.nudGrade.Name = "nudGrade"
        Me.nudGrade.Size = New System.Drawing.Size(72, 21)
        Me.nudGrade.TabIndex = 31
        Me.nudGrade.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'txtMemberName
        '
        Me.txtMemberName.BackColor = System.Drawing.Color.White
        Me.txtMemberName.fnSetEnterToTabTF = False
        Me.txtMemberName.ForeColor = System.Drawing.Color.Black
        Me.txtMemberName.InputAutoComma = False
        Me.txtMemberName.InputDecimalPoint = False
        Me.txtMemberName.InputMinus = False
        Me.txtMemberName.InputNumber = False
        Me.txtMemberName.InputPlus = False
        Me.txtMemberName.InputRequire = False
        Me.txtMemberName.Location = New System.Drawing.Point(112, 17)
        Me.txtMemberName.MaxLength = 20
        Me.txtMemberName.Name = "txtMemberName"
        Me.txtMemberName.SetBackColorChange = True
        Me.txtMemberName.Size = New System.Drawing.Size(104, 21)
        Me.txtMemberName.TabIndex = 0
        Me.txtMemberName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtMemberName.TextDefault = ""
        '
        'cboGroup
        '
        Me.cboGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGroup.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboGroup.FormattingEnabled = True
        Me.cboGroup.Location = New System.Drawing.Point(112, 112)
        Me.cboGroup.Name = "cboGroup"
        Me.cboGroup.Size = New System.Drawing.Size(200, 21)
        Me.cboGroup.TabIndex = 3
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 112)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(88, 23)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "원생그룹:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "이름:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnLevelModify
        '
        Me.btnLevelModify.BackColor = System.Drawing.SystemColors.Control
        Me.btnLevelModify.BackgroundImage = CType(resources.GetObject("btnLevelModify.BackgroundImage"), System.Drawing.Image)
        Me.btnLevelModify.ButtonEnabled = True
        Me.btnLevelModify.ButtonType = NControlLibrary3.NControlMiniButton.ButonType.Normal
        Me.btnLevelModify.ButtonType2 = NControlLibrary3.NControlMiniButton.ButonTypeText.Normal
        Me.btnLevelModify.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLevelModify.Location = New System.Drawing.Point(591, 17)
        Me.btnLevelModify.Name = "btnLevelModify"
        Me.btnLevelModify.Size = New System.Drawing.Size(40, 21)
        Me.btnLevelModify.TabIndex = 17
        '
        'cboSex
        '
        Me.cboSex.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSex.Font = New System.Drawing.Font("굴림", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSex.FormattingEnabled = True
        Me.cboSex.Location = New System.Drawing.Point(112, 80)
        Me.cboSex.Name = "cboSex"
        Me.cboSex.Size = New System.Drawing.Size(72, 21)
        Me.cboSex.TabIndex = 2
        '
        'lblJumin
        '
        Me.lblJumin.BackColor = System.Drawing.Color.Transparent
        Me.lblJumin.Location = New System.Drawing.Point(16, 80)
        Me.lblJumin.Name = "lblJumin"
        Me.lblJumin.Size = New System.Drawing.Size(88, 23)
        Me.lblJumin.TabIndex = 41
        Me.lblJumin.Text = "성별:"
        Me.lblJumin.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmMemberRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(584, 285)
        Me.Controls.Add(Me.pnlInfo1)
        Me.Name = "frmMemberRegister"
        Me.Text = "원생 등록"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.pnlInfo1, 0)
        Me.pnlInfo1.ResumeLayout(False)
        Me.pnlInfo1.PerformLayout()
        CType(Me.nudGrade, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend pnlInfo1 As NControlLibrary3.VistaControls.NgPanel
    Friend txtMemo As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents chkMobileWeb As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ucMemberMobile As NControlLibrary3.NControlPhoneValue
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnCardModify As NControlLibrary3.NControlMiniButton
    Friend WithEvents btnTeacherModify As NControlLibrary3.NControlMiniButton
    Friend WithEvents cboGraduateDiv As System.Windows.Forms.ComboBox
    Friend WithEvents nudGrade As System.Windows.Forms.NumericUpDown
    Friend txtMemberName As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents cboGroup As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnLevelModify As NControlLibrary3.NControlMiniButton
    Friend WithEvents cboSex As System.Windows.Forms.ComboBox
    Friend WithEvents lblJumin As System.Windows.Forms.Label
End Class
