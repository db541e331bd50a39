<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmLogin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmLogin))
        Me.btnUserRegister = New System.Windows.Forms.Label()
        Me.txtUserPwd = New NControlLibrary3.VistaControls.VistaBox()
        Me.lblVersion = New System.Windows.Forms.Label()
        Me.txtUserID = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkUserPwdSaveTF = New System.Windows.Forms.CheckBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkUserIdSaveTF = New System.Windows.Forms.CheckBox()
        Me.btnLogin = New System.Windows.Forms.Button()
        Me.lblExit = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.pnlMoveForm = New System.Windows.Forms.Panel()
        Me.SuspendLayout()
        '
        'btnUserRegister
        '
        Me.btnUserRegister.BackColor = System.Drawing.Color.Transparent
        Me.btnUserRegister.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUserRegister.Location = New System.Drawing.Point(37, 263)
        Me.btnUserRegister.Name = "btnUserRegister"
        Me.btnUserRegister.Size = New System.Drawing.Size(160, 16)
        Me.btnUserRegister.TabIndex = 67
        Me.btnUserRegister.Text = "OMR프로 이용 신청"
        Me.btnUserRegister.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserPwd
        '
        Me.txtUserPwd.fnSetEnterToTabTF = False
        Me.txtUserPwd.ForeColor = System.Drawing.Color.Black
        Me.txtUserPwd.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUserPwd.InputAutoComma = False
        Me.txtUserPwd.InputDecimalPoint = False
        Me.txtUserPwd.InputMinus = False
        Me.txtUserPwd.InputNumber = False
        Me.txtUserPwd.InputPlus = False
        Me.txtUserPwd.InputRequire = False
        Me.txtUserPwd.Location = New System.Drawing.Point(96, 178)
        Me.txtUserPwd.MaxLength = 100
        Me.txtUserPwd.Name = "txtUserPwd"
        Me.txtUserPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtUserPwd.SetBackColorChange = True
        Me.txtUserPwd.Size = New System.Drawing.Size(128, 21)
        Me.txtUserPwd.TabIndex = 60
        Me.txtUserPwd.TextDefault = ""
        '
        'lblVersion
        '
        Me.lblVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblVersion.Font = New System.Drawing.Font("굴림", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblVersion.ForeColor = System.Drawing.Color.Black
        Me.lblVersion.Location = New System.Drawing.Point(221, 262)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(96, 16)
        Me.lblVersion.TabIndex = 66
        Me.lblVersion.Text = "Ver."
        Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtUserID
        '
        Me.txtUserID.fnSetEnterToTabTF = False
        Me.txtUserID.ForeColor = System.Drawing.Color.Black
        Me.txtUserID.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtUserID.InputAutoComma = False
        Me.txtUserID.InputDecimalPoint = False
        Me.txtUserID.InputMinus = False
        Me.txtUserID.InputNumber = False
        Me.txtUserID.InputPlus = False
        Me.txtUserID.InputRequire = False
        Me.txtUserID.Location = New System.Drawing.Point(96, 146)
        Me.txtUserID.MaxLength = 15
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.SetBackColorChange = True
        Me.txtUserID.Size = New System.Drawing.Size(128, 21)
        Me.txtUserID.TabIndex = 59
        Me.txtUserID.TextDefault = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(32, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(53, 12)
        Me.Label2.TabIndex = 65
        Me.Label2.Text = "비밀번호"
        '
        'chkUserPwdSaveTF
        '
        Me.chkUserPwdSaveTF.AutoSize = True
        Me.chkUserPwdSaveTF.BackColor = System.Drawing.Color.Transparent
        Me.chkUserPwdSaveTF.Location = New System.Drawing.Point(184, 224)
        Me.chkUserPwdSaveTF.Name = "chkUserPwdSaveTF"
        Me.chkUserPwdSaveTF.Size = New System.Drawing.Size(100, 16)
        Me.chkUserPwdSaveTF.TabIndex = 62
        Me.chkUserPwdSaveTF.Text = "비밀번호 저장"
        Me.chkUserPwdSaveTF.UseVisualStyleBackColor = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(32, 152)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 12)
        Me.Label1.TabIndex = 64
        Me.Label1.Text = "아이디"
        '
        'chkUserIdSaveTF
        '
        Me.chkUserIdSaveTF.AutoSize = True
        Me.chkUserIdSaveTF.BackColor = System.Drawing.Color.Transparent
        Me.chkUserIdSaveTF.Location = New System.Drawing.Point(72, 224)
        Me.chkUserIdSaveTF.Name = "chkUserIdSaveTF"
        Me.chkUserIdSaveTF.Size = New System.Drawing.Size(88, 16)
        Me.chkUserIdSaveTF.TabIndex = 61
        Me.chkUserIdSaveTF.Text = "아이디 저장"
        Me.chkUserIdSaveTF.UseVisualStyleBackColor = False
        '
        'btnLogin
        '
        Me.btnLogin.BackColor = System.Drawing.Color.Transparent
        Me.btnLogin.BackgroundImage = CType(resources.GetObject("btnLogin.BackgroundImage"), System.Drawing.Image)
        Me.btnLogin.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogin.Location = New System.Drawing.Point(232, 144)
        Me.btnLogin.Name = "btnLogin"
        Me.btnLogin.Size = New System.Drawing.Size(80, 53)
        Me.btnLogin.TabIndex = 63
        Me.btnLogin.UseVisualStyleBackColor = False
        '
        'lblExit
        '
        Me.lblExit.BackColor = System.Drawing.Color.Transparent
        Me.lblExit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblExit.Image = CType(resources.GetObject("lblExit.Image"), System.Drawing.Image)
        Me.lblExit.Location = New System.Drawing.Point(320, 0)
        Me.lblExit.Name = "lblExit"
        Me.lblExit.Size = New System.Drawing.Size(20, 20)
        Me.lblExit.TabIndex = 58
        '
        'Label5
        '
        Me.Label5.Image = CType(resources.GetObject("Label5.Image"), System.Drawing.Image)
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label5.Location = New System.Drawing.Point(21, 257)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(17, 23)
        Me.Label5.TabIndex = 68
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMoveForm
        '
        Me.pnlMoveForm.BackColor = System.Drawing.Color.Transparent
        Me.pnlMoveForm.Cursor = System.Windows.Forms.Cursors.SizeAll
        Me.pnlMoveForm.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlMoveForm.Location = New System.Drawing.Point(0, 0)
        Me.pnlMoveForm.Name = "pnlMoveForm"
        Me.pnlMoveForm.Size = New System.Drawing.Size(340, 19)
        Me.pnlMoveForm.TabIndex = 100
        '
        'frmLogin
        '
        Me.AcceptButton = Me.btnLogin
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(340, 300)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnUserRegister)
        Me.Controls.Add(Me.txtUserPwd)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.txtUserID)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkUserPwdSaveTF)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.chkUserIdSaveTF)
        Me.Controls.Add(Me.btnLogin)
        Me.Controls.Add(Me.lblExit)
        Me.Controls.Add(Me.pnlMoveForm)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmLogin"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "frmLogin"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnUserRegister As Label
    Friend txtUserPwd As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents lblVersion As Label
    Friend txtUserID As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label2 As Label
    Friend WithEvents chkUserPwdSaveTF As CheckBox
    Friend WithEvents Label1 As Label
    Friend WithEvents chkUserIdSaveTF As CheckBox
    Friend WithEvents btnLogin As Button
    Friend WithEvents lblExit As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents pnlMoveForm As Panel
End Class
