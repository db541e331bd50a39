<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUserRegister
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmUserRegister))
        Me.pnlRegStep4 = New System.Windows.Forms.Panel()
        Me.VistaPanel5 = New NControlLibrary3.VistaControls.NgPanel()
        Me.txtCompanyAddress02 = New NControlLibrary3.VistaControls.VistaBox()
        Me.txtCompanyAddress01 = New NControlLibrary3.VistaControls.VistaBox()
        Me.btnSearchZip = New NControlLibrary3.NControlMiniButton()
        Me.wbZipSearch = New System.Windows.Forms.WebBrowser()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtBusiness3 = New NControlLibrary3.VistaControls.VistaBox()
        Me.txtBusiness2 = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.txtCompanyItem = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.txtCompanyCondition = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtBusiness1 = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtCompanyName = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.rdoCorporation2 = New System.Windows.Forms.RadioButton()
        Me.rdoCorporation1 = New System.Windows.Forms.RadioButton()
        Me.txtCompanyTitle = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.VistaButton3 = New NControlLibrary3.VistaControls.VistaButton()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtEmail = New NControlLibrary3.NcontrolEmailValue()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtTel = New NControlLibrary3.NControlPhoneValue()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtMobile = New NControlLibrary3.NControlPhoneValue()
        Me.ucPasswordLevel = New NControlLibrary3.NControlPasswordLevel()
        Me.txtUserPwd = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtUserPwd2 = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnMobileAuth = New NControlLibrary3.VistaControls.VistaButton()
        Me.pnlRegStep2 = New System.Windows.Forms.Panel()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.NgPanel2 = New NControlLibrary3.VistaControls.NgPanel()
        Me.chkPersonal = New System.Windows.Forms.CheckBox()
        Me.btnPersonalSizeUp = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnPersonalSizeDown = New NControlLibrary3.VistaControls.VistaButton()
        Me.txtPersonalData = New NControlLibrary3.VistaControls.VistaBox()
        Me.VistaButton13 = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnNextStep = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnPrevStep = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnCancel = New NControlLibrary3.VistaControls.VistaButton()
        Me.pnlRegStep1 = New System.Windows.Forms.Panel()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.VistaPanel4 = New NControlLibrary3.VistaControls.NgPanel()
        Me.chkAgreement = New System.Windows.Forms.CheckBox()
        Me.btnAgreementSizeUp = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnAgreementSizeDown = New NControlLibrary3.VistaControls.VistaButton()
        Me.txtAgreement = New NControlLibrary3.VistaControls.VistaBox()
        Me.VistaButton7 = New NControlLibrary3.VistaControls.VistaButton()
        Me.pnlRegStep3 = New System.Windows.Forms.Panel()
        Me.VistaPanel1 = New NControlLibrary3.VistaControls.NgPanel()
        Me.btnDuplicate = New NControlLibrary3.VistaControls.VistaButton()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtUserID = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtName = New NControlLibrary3.VistaControls.VistaBox()
        Me.lblName = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.VistaButton2 = New NControlLibrary3.VistaControls.VistaButton()
        Me.pnlRegStep4.SuspendLayout()
        Me.VistaPanel5.SuspendLayout()
        Me.pnlRegStep2.SuspendLayout()
        Me.NgPanel2.SuspendLayout()
        Me.pnlRegStep1.SuspendLayout()
        Me.VistaPanel4.SuspendLayout()
        Me.pnlRegStep3.SuspendLayout()
        Me.VistaPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'pnlRegStep4
        '
        Me.pnlRegStep4.Controls.Add(Me.VistaPanel5)
        Me.pnlRegStep4.Controls.Add(Me.Label20)
        Me.pnlRegStep4.Location = New System.Drawing.Point(3, 3)
        Me.pnlRegStep4.Name = "pnlRegStep4"
        Me.pnlRegStep4.Size = New System.Drawing.Size(784, 397)
        Me.pnlRegStep4.TabIndex = 40
        '
        'VistaPanel5
        '
        Me.VistaPanel5.Controls.Add(Me.txtCompanyAddress02)
        Me.VistaPanel5.Controls.Add(Me.txtCompanyAddress01)
        Me.VistaPanel5.Controls.Add(Me.btnSearchZip)
        Me.VistaPanel5.Controls.Add(Me.wbZipSearch)
        Me.VistaPanel5.Controls.Add(Me.Label4)
        Me.VistaPanel5.Controls.Add(Me.txtBusiness3)
        Me.VistaPanel5.Controls.Add(Me.txtBusiness2)
        Me.VistaPanel5.Controls.Add(Me.Label36)
        Me.VistaPanel5.Controls.Add(Me.txtCompanyItem)
        Me.VistaPanel5.Controls.Add(Me.Label35)
        Me.VistaPanel5.Controls.Add(Me.txtCompanyCondition)
        Me.VistaPanel5.Controls.Add(Me.Label34)
        Me.VistaPanel5.Controls.Add(Me.txtBusiness1)
        Me.VistaPanel5.Controls.Add(Me.Label33)
        Me.VistaPanel5.Controls.Add(Me.txtCompanyName)
        Me.VistaPanel5.Controls.Add(Me.Label32)
        Me.VistaPanel5.Controls.Add(Me.rdoCorporation2)
        Me.VistaPanel5.Controls.Add(Me.rdoCorporation1)
        Me.VistaPanel5.Controls.Add(Me.txtCompanyTitle)
        Me.VistaPanel5.Controls.Add(Me.Label31)
        Me.VistaPanel5.Controls.Add(Me.Label21)
        Me.VistaPanel5.Controls.Add(Me.VistaButton3)
        Me.VistaPanel5.Location = New System.Drawing.Point(0, 40)
        Me.VistaPanel5.Name = "VistaPanel5"
        Me.VistaPanel5.Size = New System.Drawing.Size(784, 352)
        Me.VistaPanel5.Style3D = False
        Me.VistaPanel5.StyleNo = False
        Me.VistaPanel5.StyleNoOutLine = False
        Me.VistaPanel5.StyleToolBar = False
        Me.VistaPanel5.TabIndex = 2
        '
        'txtCompanyAddress02
        '
        Me.txtCompanyAddress02.fnSetEnterToTabTF = False
        Me.txtCompanyAddress02.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyAddress02.InputAutoComma = False
        Me.txtCompanyAddress02.InputDecimalPoint = False
        Me.txtCompanyAddress02.InputMinus = False
        Me.txtCompanyAddress02.InputNumber = False
        Me.txtCompanyAddress02.InputPlus = False
        Me.txtCompanyAddress02.InputRequire = False
        Me.txtCompanyAddress02.Location = New System.Drawing.Point(128, 184)
        Me.txtCompanyAddress02.MaxLength = 10
        Me.txtCompanyAddress02.Name = "txtCompanyAddress02"
        Me.txtCompanyAddress02.SetBackColorChange = True
        Me.txtCompanyAddress02.Size = New System.Drawing.Size(280, 21)
        Me.txtCompanyAddress02.TabIndex = 37
        Me.txtCompanyAddress02.TextDefault = ""
        '
        'txtCompanyAddress01
        '
        Me.txtCompanyAddress01.BackColor = System.Drawing.Color.White
        Me.txtCompanyAddress01.fnSetEnterToTabTF = False
        Me.txtCompanyAddress01.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyAddress01.InputAutoComma = False
        Me.txtCompanyAddress01.InputDecimalPoint = False
        Me.txtCompanyAddress01.InputMinus = False
        Me.txtCompanyAddress01.InputNumber = False
        Me.txtCompanyAddress01.InputPlus = False
        Me.txtCompanyAddress01.InputRequire = False
        Me.txtCompanyAddress01.Location = New System.Drawing.Point(128, 152)
        Me.txtCompanyAddress01.MaxLength = 7
        Me.txtCompanyAddress01.Name = "txtCompanyAddress01"
        Me.txtCompanyAddress01.ReadOnly = True
        Me.txtCompanyAddress01.SetBackColorChange = True
        Me.txtCompanyAddress01.Size = New System.Drawing.Size(568, 21)
        Me.txtCompanyAddress01.TabIndex = 36
        Me.txtCompanyAddress01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtCompanyAddress01.TextDefault = ""
        '
        'btnSearchZip
        '
        Me.btnSearchZip.BackColor = System.Drawing.SystemColors.Control
        Me.btnSearchZip.BackgroundImage = CType(resources.GetObject("btnSearchZip.BackgroundImage"), System.Drawing.Image)
        Me.btnSearchZip.ButtonEnabled = True
        Me.btnSearchZip.ButtonType = 0
        Me.btnSearchZip.ButtonType2 = CType(0, NControlLibrary3.NControlMiniButton.ButonTypeText)
        Me.btnSearchZip.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearchZip.Location = New System.Drawing.Point(696, 152)
        Me.btnSearchZip.Name = "btnSearchZip"
        Me.btnSearchZip.Size = New System.Drawing.Size(40, 21)
        Me.btnSearchZip.TabIndex = 35
        '
        'wbZipSearch
        '
        Me.wbZipSearch.Location = New System.Drawing.Point(16, 184)
        Me.wbZipSearch.MinimumSize = New System.Drawing.Size(20, 20)
        Me.wbZipSearch.Name = "wbZipSearch"
        Me.wbZipSearch.Size = New System.Drawing.Size(40, 20)
        Me.wbZipSearch.TabIndex = 34
        Me.wbZipSearch.Visible = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(8, 320)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(768, 23)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "*위 내용들은 필수입력항목으로 입력이 안되면 세금 계산서 발급이 안되오니 꼭 입력을 해야 됩니다."
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtBusiness3
        '
        Me.txtBusiness3.fnSetEnterToTabTF = False
        Me.txtBusiness3.ForeColor = System.Drawing.Color.Black
        Me.txtBusiness3.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBusiness3.InputAutoComma = False
        Me.txtBusiness3.InputDecimalPoint = False
        Me.txtBusiness3.InputMinus = False
        Me.txtBusiness3.InputNumber = True
        Me.txtBusiness3.InputPlus = False
        Me.txtBusiness3.InputRequire = False
        Me.txtBusiness3.Location = New System.Drawing.Point(648, 89)
        Me.txtBusiness3.MaxLength = 5
        Me.txtBusiness3.Name = "txtBusiness3"
        Me.txtBusiness3.SetBackColorChange = True
        Me.txtBusiness3.Size = New System.Drawing.Size(88, 21)
        Me.txtBusiness3.TabIndex = 10
        Me.txtBusiness3.TextDefault = ""
        '
        'txtBusiness2
        '
        Me.txtBusiness2.fnSetEnterToTabTF = False
        Me.txtBusiness2.ForeColor = System.Drawing.Color.Black
        Me.txtBusiness2.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBusiness2.InputAutoComma = False
        Me.txtBusiness2.InputDecimalPoint = False
        Me.txtBusiness2.InputMinus = False
        Me.txtBusiness2.InputNumber = True
        Me.txtBusiness2.InputPlus = False
        Me.txtBusiness2.InputRequire = False
        Me.txtBusiness2.Location = New System.Drawing.Point(600, 89)
        Me.txtBusiness2.MaxLength = 2
        Me.txtBusiness2.Name = "txtBusiness2"
        Me.txtBusiness2.SetBackColorChange = True
        Me.txtBusiness2.Size = New System.Drawing.Size(40, 21)
        Me.txtBusiness2.TabIndex = 9
        Me.txtBusiness2.TextDefault = ""
        '
        'Label36
        '
        Me.Label36.BackColor = System.Drawing.Color.Transparent
        Me.Label36.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label36.Location = New System.Drawing.Point(16, 152)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(100, 23)
        Me.Label36.TabIndex = 15
        Me.Label36.Text = "*주소:"
        Me.Label36.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCompanyItem
        '
        Me.txtCompanyItem.fnSetEnterToTabTF = False
        Me.txtCompanyItem.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyItem.InputAutoComma = False
        Me.txtCompanyItem.InputDecimalPoint = False
        Me.txtCompanyItem.InputMinus = False
        Me.txtCompanyItem.InputNumber = False
        Me.txtCompanyItem.InputPlus = False
        Me.txtCompanyItem.InputRequire = False
        Me.txtCompanyItem.Location = New System.Drawing.Point(536, 121)
        Me.txtCompanyItem.MaxLength = 10
        Me.txtCompanyItem.Name = "txtCompanyItem"
        Me.txtCompanyItem.SetBackColorChange = True
        Me.txtCompanyItem.Size = New System.Drawing.Size(152, 21)
        Me.txtCompanyItem.TabIndex = 14
        Me.txtCompanyItem.TextDefault = ""
        '
        'Label35
        '
        Me.Label35.BackColor = System.Drawing.Color.Transparent
        Me.Label35.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label35.Location = New System.Drawing.Point(424, 120)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(100, 23)
        Me.Label35.TabIndex = 13
        Me.Label35.Text = "*종목:"
        Me.Label35.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCompanyCondition
        '
        Me.txtCompanyCondition.fnSetEnterToTabTF = False
        Me.txtCompanyCondition.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyCondition.InputAutoComma = False
        Me.txtCompanyCondition.InputDecimalPoint = False
        Me.txtCompanyCondition.InputMinus = False
        Me.txtCompanyCondition.InputNumber = False
        Me.txtCompanyCondition.InputPlus = False
        Me.txtCompanyCondition.InputRequire = False
        Me.txtCompanyCondition.Location = New System.Drawing.Point(128, 121)
        Me.txtCompanyCondition.MaxLength = 10
        Me.txtCompanyCondition.Name = "txtCompanyCondition"
        Me.txtCompanyCondition.SetBackColorChange = True
        Me.txtCompanyCondition.Size = New System.Drawing.Size(152, 21)
        Me.txtCompanyCondition.TabIndex = 12
        Me.txtCompanyCondition.TextDefault = ""
        '
        'Label34
        '
        Me.Label34.BackColor = System.Drawing.Color.Transparent
        Me.Label34.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label34.Location = New System.Drawing.Point(16, 120)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(100, 23)
        Me.Label34.TabIndex = 11
        Me.Label34.Text = "*업태:"
        Me.Label34.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtBusiness1
        '
        Me.txtBusiness1.fnSetEnterToTabTF = False
        Me.txtBusiness1.ForeColor = System.Drawing.Color.Black
        Me.txtBusiness1.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtBusiness1.InputAutoComma = False
        Me.txtBusiness1.InputDecimalPoint = False
        Me.txtBusiness1.InputMinus = False
        Me.txtBusiness1.InputNumber = True
        Me.txtBusiness1.InputPlus = False
        Me.txtBusiness1.InputRequire = False
        Me.txtBusiness1.Location = New System.Drawing.Point(536, 89)
        Me.txtBusiness1.MaxLength = 3
        Me.txtBusiness1.Name = "txtBusiness1"
        Me.txtBusiness1.SetBackColorChange = True
        Me.txtBusiness1.Size = New System.Drawing.Size(56, 21)
        Me.txtBusiness1.TabIndex = 8
        Me.txtBusiness1.TextDefault = ""
        '
        'Label33
        '
        Me.Label33.BackColor = System.Drawing.Color.Transparent
        Me.Label33.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label33.Location = New System.Drawing.Point(424, 88)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(100, 23)
        Me.Label33.TabIndex = 7
        Me.Label33.Text = "*사업자번호:"
        Me.Label33.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtCompanyName
        '
        Me.txtCompanyName.BackColor = System.Drawing.Color.White
        Me.txtCompanyName.fnSetEnterToTabTF = False
        Me.txtCompanyName.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyName.InputAutoComma = False
        Me.txtCompanyName.InputDecimalPoint = False
        Me.txtCompanyName.InputMinus = False
        Me.txtCompanyName.InputNumber = False
        Me.txtCompanyName.InputPlus = False
        Me.txtCompanyName.InputRequire = False
        Me.txtCompanyName.Location = New System.Drawing.Point(128, 89)
        Me.txtCompanyName.MaxLength = 20
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.SetBackColorChange = True
        Me.txtCompanyName.Size = New System.Drawing.Size(152, 21)
        Me.txtCompanyName.TabIndex = 6
        Me.txtCompanyName.TabStop = False
        Me.txtCompanyName.TextDefault = ""
        '
        'Label32
        '
        Me.Label32.BackColor = System.Drawing.Color.Transparent
        Me.Label32.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label32.Location = New System.Drawing.Point(16, 88)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(100, 23)
        Me.Label32.TabIndex = 5
        Me.Label32.Text = "*대표자:"
        Me.Label32.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoCorporation2
        '
        Me.rdoCorporation2.BackColor = System.Drawing.Color.Transparent
        Me.rdoCorporation2.Location = New System.Drawing.Point(536, 55)
        Me.rdoCorporation2.Name = "rdoCorporation2"
        Me.rdoCorporation2.Size = New System.Drawing.Size(104, 24)
        Me.rdoCorporation2.TabIndex = 4
        Me.rdoCorporation2.Text = "법인사업자"
        Me.rdoCorporation2.UseVisualStyleBackColor = False
        '
        'rdoCorporation1
        '
        Me.rdoCorporation1.BackColor = System.Drawing.Color.Transparent
        Me.rdoCorporation1.Checked = True
        Me.rdoCorporation1.Location = New System.Drawing.Point(424, 55)
        Me.rdoCorporation1.Name = "rdoCorporation1"
        Me.rdoCorporation1.Size = New System.Drawing.Size(104, 24)
        Me.rdoCorporation1.TabIndex = 3
        Me.rdoCorporation1.TabStop = True
        Me.rdoCorporation1.Text = "개인사업자"
        Me.rdoCorporation1.UseVisualStyleBackColor = False
        '
        'txtCompanyTitle
        '
        Me.txtCompanyTitle.fnSetEnterToTabTF = False
        Me.txtCompanyTitle.ForeColor = System.Drawing.Color.Black
        Me.txtCompanyTitle.InputAutoComma = False
        Me.txtCompanyTitle.InputDecimalPoint = False
        Me.txtCompanyTitle.InputMinus = False
        Me.txtCompanyTitle.InputNumber = False
        Me.txtCompanyTitle.InputPlus = False
        Me.txtCompanyTitle.InputRequire = False
        Me.txtCompanyTitle.Location = New System.Drawing.Point(128, 57)
        Me.txtCompanyTitle.MaxLength = 20
        Me.txtCompanyTitle.Name = "txtCompanyTitle"
        Me.txtCompanyTitle.SetBackColorChange = True
        Me.txtCompanyTitle.Size = New System.Drawing.Size(280, 21)
        Me.txtCompanyTitle.TabIndex = 2
        Me.txtCompanyTitle.TextDefault = ""
        '
        'Label31
        '
        Me.Label31.BackColor = System.Drawing.Color.Transparent
        Me.Label31.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label31.Location = New System.Drawing.Point(16, 56)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(100, 23)
        Me.Label31.TabIndex = 1
        Me.Label31.Text = "*상호:"
        Me.Label31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.ForeColor = System.Drawing.Color.Red
        Me.Label21.Location = New System.Drawing.Point(16, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(752, 23)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "세금계산서 발급을 위해서 사업자등록 정보를 정확히 입력하여 주시기 바랍니다."
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VistaButton3
        '
        Me.VistaButton3.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.VistaButton3.Location = New System.Drawing.Point(504, 472)
        Me.VistaButton3.Name = "VistaButton3"
        Me.VistaButton3.SetImageXGap = 0
        Me.VistaButton3.SetImageYGap = 0
        Me.VistaButton3.SetXGap = 0
        Me.VistaButton3.SetYGap = 0
        Me.VistaButton3.Size = New System.Drawing.Size(88, 24)
        Me.VistaButton3.TabIndex = 3
        Me.VistaButton3.Text = "◀ 이전"
        Me.VistaButton3.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label20.Location = New System.Drawing.Point(8, 8)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(768, 24)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "사업자 정보"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.Color.Transparent
        Me.txtEmail.fnSetEmailAddress = ""
        Me.txtEmail.fnSetEnterToTabTF = False
        Me.txtEmail.fnSetMailServer = ""
        Me.txtEmail.fnSetUserID = ""
        Me.txtEmail.Location = New System.Drawing.Point(147, 248)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.SetEmailAddress = ""
        Me.txtEmail.SetMailServer = ""
        Me.txtEmail.SetUserID = ""
        Me.txtEmail.Size = New System.Drawing.Size(347, 22)
        Me.txtEmail.TabIndex = 18
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label19.Location = New System.Drawing.Point(456, 136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(320, 16)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "조합으로 10자리 이상 입력하여야 합니다."
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label9.Location = New System.Drawing.Point(16, 248)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 23)
        Me.Label9.TabIndex = 17
        Me.Label9.Text = "*이메일:"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.Black
        Me.Label17.Location = New System.Drawing.Point(8, 320)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(768, 23)
        Me.Label17.TabIndex = 32
        Me.Label17.Text = "*별표가 된 내용은 필수입력항목입니다."
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTel
        '
        Me.txtTel.BackColor = System.Drawing.Color.Transparent
        Me.txtTel.fnNumberType = NControlLibrary3.NControlPhoneValue.InputType.InputPhone
        Me.txtTel.fnReadOnly = False
        Me.txtTel.fnSetEnterToTabTF = False
        Me.txtTel.fnSetLocalCodeDirectTF = False
        Me.txtTel.fnSetNumber = ""
        Me.txtTel.Location = New System.Drawing.Point(147, 182)
        Me.txtTel.Name = "txtTel"
        Me.txtTel.NumberType = NControlLibrary3.NControlPhoneValue.InputType.InputPhone
        Me.txtTel.SetNumber = ""
        Me.txtTel.Size = New System.Drawing.Size(232, 23)
        Me.txtTel.TabIndex = 28
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Location = New System.Drawing.Point(16, 182)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(120, 23)
        Me.Label15.TabIndex = 29
        Me.Label15.Text = "일반전화:"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label12.Location = New System.Drawing.Point(16, 150)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(120, 23)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "*비밀번호 재확인:"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtMobile
        '
        Me.txtMobile.BackColor = System.Drawing.Color.Transparent
        Me.txtMobile.fnNumberType = NControlLibrary3.NControlPhoneValue.InputType.InputPhone
        Me.txtMobile.fnReadOnly = False
        Me.txtMobile.fnSetEnterToTabTF = False
        Me.txtMobile.fnSetLocalCodeDirectTF = False
        Me.txtMobile.fnSetNumber = "010--"
        Me.txtMobile.Location = New System.Drawing.Point(147, 214)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.NumberType = NControlLibrary3.NControlPhoneValue.InputType.InputPhone
        Me.txtMobile.SetNumber = "010--"
        Me.txtMobile.Size = New System.Drawing.Size(232, 23)
        Me.txtMobile.TabIndex = 11
        '
        'ucPasswordLevel
        '
        Me.ucPasswordLevel.Location = New System.Drawing.Point(283, 119)
        Me.ucPasswordLevel.Name = "ucPasswordLevel"
        Me.ucPasswordLevel.SetTextBox = Me.txtUserPwd
        Me.ucPasswordLevel.Size = New System.Drawing.Size(160, 21)
        Me.ucPasswordLevel.TabIndex = 11
        Me.ucPasswordLevel.TabStop = False
        '
        'txtUserPwd
        '
        Me.txtUserPwd.fnSetEnterToTabTF = False
        Me.txtUserPwd.ForeColor = System.Drawing.Color.Black
        Me.txtUserPwd.InputAutoComma = False
        Me.txtUserPwd.InputDecimalPoint = False
        Me.txtUserPwd.InputMinus = False
        Me.txtUserPwd.InputNumber = False
        Me.txtUserPwd.InputPlus = False
        Me.txtUserPwd.InputRequire = False
        Me.txtUserPwd.Location = New System.Drawing.Point(147, 119)
        Me.txtUserPwd.MaxLength = 20
        Me.txtUserPwd.Name = "txtUserPwd"
        Me.txtUserPwd.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtUserPwd.SetBackColorChange = True
        Me.txtUserPwd.Size = New System.Drawing.Size(128, 21)
        Me.txtUserPwd.TabIndex = 9
        Me.txtUserPwd.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUserPwd.TextDefault = ""
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label13.Location = New System.Drawing.Point(451, 54)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(325, 23)
        Me.Label13.TabIndex = 3
        Me.Label13.Text = "*사업자등록증상의 대표자 이름과 일치하여야 합니다."
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label11.Location = New System.Drawing.Point(451, 120)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(325, 16)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "*비밀번호는 영문 대소문자/숫자/특수문자 세 가지 이상"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtUserPwd2
        '
        Me.txtUserPwd2.fnSetEnterToTabTF = False
        Me.txtUserPwd2.ForeColor = System.Drawing.Color.Black
        Me.txtUserPwd2.InputAutoComma = False
        Me.txtUserPwd2.InputDecimalPoint = False
        Me.txtUserPwd2.InputMinus = False
        Me.txtUserPwd2.InputNumber = False
        Me.txtUserPwd2.InputPlus = False
        Me.txtUserPwd2.InputRequire = False
        Me.txtUserPwd2.Location = New System.Drawing.Point(147, 150)
        Me.txtUserPwd2.MaxLength = 20
        Me.txtUserPwd2.Name = "txtUserPwd2"
        Me.txtUserPwd2.PasswordChar = Global.Microsoft.VisualBasic.ChrW(9679)
        Me.txtUserPwd2.SetBackColorChange = True
        Me.txtUserPwd2.Size = New System.Drawing.Size(128, 21)
        Me.txtUserPwd2.TabIndex = 10
        Me.txtUserPwd2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUserPwd2.TextDefault = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(768, 24)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "회원가입"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnMobileAuth
        '
        Me.btnMobileAuth.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.deepindigo
        Me.btnMobileAuth.Location = New System.Drawing.Point(283, 54)
        Me.btnMobileAuth.Name = "btnMobileAuth"
        Me.btnMobileAuth.SetImageXGap = 0
        Me.btnMobileAuth.SetImageYGap = 0
        Me.btnMobileAuth.SetXGap = 0
        Me.btnMobileAuth.SetYGap = 0
        Me.btnMobileAuth.Size = New System.Drawing.Size(88, 24)
        Me.btnMobileAuth.TabIndex = 3
        Me.btnMobileAuth.Text = "본인 확인"
        Me.btnMobileAuth.UseVisualStyleBackColor = True
        '
        'pnlRegStep2
        '
        Me.pnlRegStep2.Controls.Add(Me.Label65)
        Me.pnlRegStep2.Controls.Add(Me.NgPanel2)
        Me.pnlRegStep2.Location = New System.Drawing.Point(3, 3)
        Me.pnlRegStep2.Name = "pnlRegStep2"
        Me.pnlRegStep2.Size = New System.Drawing.Size(784, 397)
        Me.pnlRegStep2.TabIndex = 37
        '
        'Label65
        '
        Me.Label65.BackColor = System.Drawing.Color.Transparent
        Me.Label65.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label65.Location = New System.Drawing.Point(8, 8)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(432, 24)
        Me.Label65.TabIndex = 0
        Me.Label65.Text = "개인 정보수집 및 이용에 대한 안내"
        Me.Label65.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'NgPanel2
        '
        Me.NgPanel2.Controls.Add(Me.chkPersonal)
        Me.NgPanel2.Controls.Add(Me.btnPersonalSizeUp)
        Me.NgPanel2.Controls.Add(Me.btnPersonalSizeDown)
        Me.NgPanel2.Controls.Add(Me.txtPersonalData)
        Me.NgPanel2.Controls.Add(Me.VistaButton13)
        Me.NgPanel2.Location = New System.Drawing.Point(0, 40)
        Me.NgPanel2.Name = "NgPanel2"
        Me.NgPanel2.Size = New System.Drawing.Size(784, 352)
        Me.NgPanel2.Style3D = False
        Me.NgPanel2.StyleNo = False
        Me.NgPanel2.StyleNoOutLine = False
        Me.NgPanel2.StyleToolBar = False
        Me.NgPanel2.TabIndex = 1
        '
        'chkPersonal
        '
        Me.chkPersonal.BackColor = System.Drawing.Color.Transparent
        Me.chkPersonal.Location = New System.Drawing.Point(552, 312)
        Me.chkPersonal.Name = "chkPersonal"
        Me.chkPersonal.Size = New System.Drawing.Size(216, 24)
        Me.chkPersonal.TabIndex = 3
        Me.chkPersonal.Text = "위의 개인정보 정책에 동의합니다."
        Me.chkPersonal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkPersonal.UseVisualStyleBackColor = False
        '
        'btnPersonalSizeUp
        '
        Me.btnPersonalSizeUp.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.deepindigo
        Me.btnPersonalSizeUp.Location = New System.Drawing.Point(112, 312)
        Me.btnPersonalSizeUp.Name = "btnPersonalSizeUp"
        Me.btnPersonalSizeUp.SetImageXGap = 0
        Me.btnPersonalSizeUp.SetImageYGap = 0
        Me.btnPersonalSizeUp.SetXGap = 0
        Me.btnPersonalSizeUp.SetYGap = 0
        Me.btnPersonalSizeUp.Size = New System.Drawing.Size(88, 24)
        Me.btnPersonalSizeUp.TabIndex = 5
        Me.btnPersonalSizeUp.Text = "▲ 폰트 크게"
        Me.btnPersonalSizeUp.UseVisualStyleBackColor = True
        '
        'btnPersonalSizeDown
        '
        Me.btnPersonalSizeDown.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.deepindigo
        Me.btnPersonalSizeDown.Location = New System.Drawing.Point(16, 312)
        Me.btnPersonalSizeDown.Name = "btnPersonalSizeDown"
        Me.btnPersonalSizeDown.SetImageXGap = 0
        Me.btnPersonalSizeDown.SetImageYGap = 0
        Me.btnPersonalSizeDown.SetXGap = 0
        Me.btnPersonalSizeDown.SetYGap = 0
        Me.btnPersonalSizeDown.Size = New System.Drawing.Size(88, 24)
        Me.btnPersonalSizeDown.TabIndex = 4
        Me.btnPersonalSizeDown.Text = "▼ 폰트 작게"
        Me.btnPersonalSizeDown.UseVisualStyleBackColor = True
        '
        'txtPersonalData
        '
        Me.txtPersonalData.BackColor = System.Drawing.SystemColors.Info
        Me.txtPersonalData.fnSetEnterToTabTF = False
        Me.txtPersonalData.ForeColor = System.Drawing.Color.Black
        Me.txtPersonalData.InputAutoComma = False
        Me.txtPersonalData.InputDecimalPoint = False
        Me.txtPersonalData.InputMinus = False
        Me.txtPersonalData.InputNumber = False
        Me.txtPersonalData.InputPlus = False
        Me.txtPersonalData.InputRequire = False
        Me.txtPersonalData.Location = New System.Drawing.Point(16, 16)
        Me.txtPersonalData.MaxLength = 10
        Me.txtPersonalData.Multiline = True
        Me.txtPersonalData.Name = "txtPersonalData"
        Me.txtPersonalData.ReadOnly = True
        Me.txtPersonalData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtPersonalData.SetBackColorChange = True
        Me.txtPersonalData.Size = New System.Drawing.Size(752, 288)
        Me.txtPersonalData.TabIndex = 2
        Me.txtPersonalData.Text = resources.GetString("txtPersonalData.Text")
        Me.txtPersonalData.TextDefault = ""
        '
        'VistaButton13
        '
        Me.VistaButton13.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.VistaButton13.Location = New System.Drawing.Point(504, 472)
        Me.VistaButton13.Name = "VistaButton13"
        Me.VistaButton13.SetImageXGap = 0
        Me.VistaButton13.SetImageYGap = 0
        Me.VistaButton13.SetXGap = 0
        Me.VistaButton13.SetYGap = 0
        Me.VistaButton13.Size = New System.Drawing.Size(88, 24)
        Me.VistaButton13.TabIndex = 3
        Me.VistaButton13.Text = "◀ 이전"
        Me.VistaButton13.UseVisualStyleBackColor = True
        '
        'btnNextStep
        '
        Me.btnNextStep.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNextStep.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.btnNextStep.Location = New System.Drawing.Point(603, 404)
        Me.btnNextStep.Name = "btnNextStep"
        Me.btnNextStep.SetImageXGap = 0
        Me.btnNextStep.SetImageYGap = 0
        Me.btnNextStep.SetXGap = 0
        Me.btnNextStep.SetYGap = 0
        Me.btnNextStep.Size = New System.Drawing.Size(88, 24)
        Me.btnNextStep.TabIndex = 36
        Me.btnNextStep.Text = "다음 ▶"
        Me.btnNextStep.UseVisualStyleBackColor = True
        '
        'btnPrevStep
        '
        Me.btnPrevStep.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevStep.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.btnPrevStep.Location = New System.Drawing.Point(502, 404)
        Me.btnPrevStep.Name = "btnPrevStep"
        Me.btnPrevStep.SetImageXGap = 0
        Me.btnPrevStep.SetImageYGap = 0
        Me.btnPrevStep.SetXGap = 0
        Me.btnPrevStep.SetYGap = 0
        Me.btnPrevStep.Size = New System.Drawing.Size(88, 24)
        Me.btnPrevStep.TabIndex = 35
        Me.btnPrevStep.Text = "◀ 이전"
        Me.btnPrevStep.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(699, 404)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.SetImageXGap = 0
        Me.btnCancel.SetImageYGap = 0
        Me.btnCancel.SetXGap = 0
        Me.btnCancel.SetYGap = 0
        Me.btnCancel.Size = New System.Drawing.Size(88, 24)
        Me.btnCancel.TabIndex = 34
        Me.btnCancel.Text = "창 닫기"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'pnlRegStep1
        '
        Me.pnlRegStep1.Controls.Add(Me.Label25)
        Me.pnlRegStep1.Controls.Add(Me.VistaPanel4)
        Me.pnlRegStep1.Location = New System.Drawing.Point(3, 3)
        Me.pnlRegStep1.Name = "pnlRegStep1"
        Me.pnlRegStep1.Size = New System.Drawing.Size(784, 397)
        Me.pnlRegStep1.TabIndex = 38
        '
        'Label25
        '
        Me.Label25.BackColor = System.Drawing.Color.Transparent
        Me.Label25.Font = New System.Drawing.Font("굴림", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label25.Location = New System.Drawing.Point(8, 8)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(752, 24)
        Me.Label25.TabIndex = 0
        Me.Label25.Text = "이용 약권 동의"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VistaPanel4
        '
        Me.VistaPanel4.Controls.Add(Me.chkAgreement)
        Me.VistaPanel4.Controls.Add(Me.btnAgreementSizeUp)
        Me.VistaPanel4.Controls.Add(Me.btnAgreementSizeDown)
        Me.VistaPanel4.Controls.Add(Me.txtAgreement)
        Me.VistaPanel4.Controls.Add(Me.VistaButton7)
        Me.VistaPanel4.Location = New System.Drawing.Point(0, 40)
        Me.VistaPanel4.Name = "VistaPanel4"
        Me.VistaPanel4.Size = New System.Drawing.Size(784, 352)
        Me.VistaPanel4.Style3D = False
        Me.VistaPanel4.StyleNo = False
        Me.VistaPanel4.StyleNoOutLine = False
        Me.VistaPanel4.StyleToolBar = False
        Me.VistaPanel4.TabIndex = 1
        '
        'chkAgreement
        '
        Me.chkAgreement.BackColor = System.Drawing.Color.Transparent
        Me.chkAgreement.Location = New System.Drawing.Point(512, 312)
        Me.chkAgreement.Name = "chkAgreement"
        Me.chkAgreement.Size = New System.Drawing.Size(256, 24)
        Me.chkAgreement.TabIndex = 5
        Me.chkAgreement.Text = "위의 OMR프로 이용자 약관에 동의합니다."
        Me.chkAgreement.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.chkAgreement.UseVisualStyleBackColor = False
        '
        'btnAgreementSizeUp
        '
        Me.btnAgreementSizeUp.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.deepindigo
        Me.btnAgreementSizeUp.Location = New System.Drawing.Point(112, 312)
        Me.btnAgreementSizeUp.Name = "btnAgreementSizeUp"
        Me.btnAgreementSizeUp.SetImageXGap = 0
        Me.btnAgreementSizeUp.SetImageYGap = 0
        Me.btnAgreementSizeUp.SetXGap = 0
        Me.btnAgreementSizeUp.SetYGap = 0
        Me.btnAgreementSizeUp.Size = New System.Drawing.Size(88, 24)
        Me.btnAgreementSizeUp.TabIndex = 4
        Me.btnAgreementSizeUp.Text = "▲ 폰트 크게"
        Me.btnAgreementSizeUp.UseVisualStyleBackColor = True
        '
        'btnAgreementSizeDown
        '
        Me.btnAgreementSizeDown.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.deepindigo
        Me.btnAgreementSizeDown.Location = New System.Drawing.Point(16, 312)
        Me.btnAgreementSizeDown.Name = "btnAgreementSizeDown"
        Me.btnAgreementSizeDown.SetImageXGap = 0
        Me.btnAgreementSizeDown.SetImageYGap = 0
        Me.btnAgreementSizeDown.SetXGap = 0
        Me.btnAgreementSizeDown.SetYGap = 0
        Me.btnAgreementSizeDown.Size = New System.Drawing.Size(88, 24)
        Me.btnAgreementSizeDown.TabIndex = 3
        Me.btnAgreementSizeDown.Text = "▼ 폰트 작게"
        Me.btnAgreementSizeDown.UseVisualStyleBackColor = True
        '
        'txtAgreement
        '
        Me.txtAgreement.BackColor = System.Drawing.SystemColors.Info
        Me.txtAgreement.fnSetEnterToTabTF = False
        Me.txtAgreement.ForeColor = System.Drawing.Color.Black
        Me.txtAgreement.InputAutoComma = False
        Me.txtAgreement.InputDecimalPoint = False
        Me.txtAgreement.InputMinus = False
        Me.txtAgreement.InputNumber = False
        Me.txtAgreement.InputPlus = False
        Me.txtAgreement.InputRequire = False
        Me.txtAgreement.Location = New System.Drawing.Point(16, 16)
        Me.txtAgreement.MaxLength = 10
        Me.txtAgreement.Multiline = True
        Me.txtAgreement.Name = "txtAgreement"
        Me.txtAgreement.ReadOnly = True
        Me.txtAgreement.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtAgreement.SetBackColorChange = True
        Me.txtAgreement.Size = New System.Drawing.Size(752, 288)
        Me.txtAgreement.TabIndex = 2
        Me.txtAgreement.TabStop = False
        Me.txtAgreement.Text = resources.GetString("txtAgreement.Text")
        Me.txtAgreement.TextDefault = ""
        '
        'VistaButton7
        '
        Me.VistaButton7.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.VistaButton7.Location = New System.Drawing.Point(504, 472)
        Me.VistaButton7.Name = "VistaButton7"
        Me.VistaButton7.SetImageXGap = 0
        Me.VistaButton7.SetImageYGap = 0
        Me.VistaButton7.SetXGap = 0
        Me.VistaButton7.SetYGap = 0
        Me.VistaButton7.Size = New System.Drawing.Size(88, 24)
        Me.VistaButton7.TabIndex = 3
        Me.VistaButton7.Text = "◀ 이전"
        Me.VistaButton7.UseVisualStyleBackColor = True
        '
        'pnlRegStep3
        '
        Me.pnlRegStep3.Controls.Add(Me.VistaPanel1)
        Me.pnlRegStep3.Controls.Add(Me.Label1)
        Me.pnlRegStep3.Location = New System.Drawing.Point(3, 3)
        Me.pnlRegStep3.Name = "pnlRegStep3"
        Me.pnlRegStep3.Size = New System.Drawing.Size(784, 397)
        Me.pnlRegStep3.TabIndex = 39
        '
        'VistaPanel1
        '
        Me.VistaPanel1.Controls.Add(Me.txtEmail)
        Me.VistaPanel1.Controls.Add(Me.Label19)
        Me.VistaPanel1.Controls.Add(Me.Label9)
        Me.VistaPanel1.Controls.Add(Me.Label17)
        Me.VistaPanel1.Controls.Add(Me.txtTel)
        Me.VistaPanel1.Controls.Add(Me.Label15)
        Me.VistaPanel1.Controls.Add(Me.Label12)
        Me.VistaPanel1.Controls.Add(Me.txtMobile)
        Me.VistaPanel1.Controls.Add(Me.ucPasswordLevel)
        Me.VistaPanel1.Controls.Add(Me.Label13)
        Me.VistaPanel1.Controls.Add(Me.Label11)
        Me.VistaPanel1.Controls.Add(Me.txtUserPwd2)
        Me.VistaPanel1.Controls.Add(Me.btnMobileAuth)
        Me.VistaPanel1.Controls.Add(Me.btnDuplicate)
        Me.VistaPanel1.Controls.Add(Me.Label8)
        Me.VistaPanel1.Controls.Add(Me.txtUserPwd)
        Me.VistaPanel1.Controls.Add(Me.Label7)
        Me.VistaPanel1.Controls.Add(Me.txtUserID)
        Me.VistaPanel1.Controls.Add(Me.Label5)
        Me.VistaPanel1.Controls.Add(Me.txtName)
        Me.VistaPanel1.Controls.Add(Me.lblName)
        Me.VistaPanel1.Controls.Add(Me.Label2)
        Me.VistaPanel1.Controls.Add(Me.VistaButton2)
        Me.VistaPanel1.Location = New System.Drawing.Point(0, 40)
        Me.VistaPanel1.Name = "VistaPanel1"
        Me.VistaPanel1.Size = New System.Drawing.Size(784, 352)
        Me.VistaPanel1.Style3D = False
        Me.VistaPanel1.StyleNo = False
        Me.VistaPanel1.StyleNoOutLine = False
        Me.VistaPanel1.StyleToolBar = False
        Me.VistaPanel1.TabIndex = 1
        '
        'btnDuplicate
        '
        Me.btnDuplicate.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.deepindigo
        Me.btnDuplicate.Location = New System.Drawing.Point(283, 85)
        Me.btnDuplicate.Name = "btnDuplicate"
        Me.btnDuplicate.SetImageXGap = 0
        Me.btnDuplicate.SetImageYGap = 0
        Me.btnDuplicate.SetXGap = 0
        Me.btnDuplicate.SetYGap = 0
        Me.btnDuplicate.Size = New System.Drawing.Size(88, 24)
        Me.btnDuplicate.TabIndex = 6
        Me.btnDuplicate.Text = "중복 확인"
        Me.btnDuplicate.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label8.Location = New System.Drawing.Point(16, 214)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 23)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "*휴대전화:"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.Location = New System.Drawing.Point(16, 118)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 23)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "*비밀번호:"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.txtUserID.Location = New System.Drawing.Point(147, 87)
        Me.txtUserID.MaxLength = 15
        Me.txtUserID.Name = "txtUserID"
        Me.txtUserID.SetBackColorChange = True
        Me.txtUserID.Size = New System.Drawing.Size(128, 21)
        Me.txtUserID.TabIndex = 5
        Me.txtUserID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtUserID.TextDefault = ""
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 86)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(120, 23)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "*아이디:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtName
        '
        Me.txtName.fnSetEnterToTabTF = False
        Me.txtName.ForeColor = System.Drawing.Color.Black
        Me.txtName.InputAutoComma = False
        Me.txtName.InputDecimalPoint = False
        Me.txtName.InputMinus = False
        Me.txtName.InputNumber = False
        Me.txtName.InputPlus = False
        Me.txtName.InputRequire = False
        Me.txtName.Location = New System.Drawing.Point(147, 55)
        Me.txtName.MaxLength = 10
        Me.txtName.Name = "txtName"
        Me.txtName.SetBackColorChange = True
        Me.txtName.Size = New System.Drawing.Size(128, 21)
        Me.txtName.TabIndex = 2
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtName.TextDefault = ""
        '
        'lblName
        '
        Me.lblName.BackColor = System.Drawing.Color.Transparent
        Me.lblName.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.lblName.Location = New System.Drawing.Point(16, 54)
        Me.lblName.Name = "lblName"
        Me.lblName.Size = New System.Drawing.Size(120, 23)
        Me.lblName.TabIndex = 1
        Me.lblName.Text = "*이름:"
        Me.lblName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.Red
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(760, 23)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "OMR프로를 가입을 하시려는 명의자의 정보를 입력하여 주세요. "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'VistaButton2
        '
        Me.VistaButton2.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.VistaButton2.Location = New System.Drawing.Point(504, 472)
        Me.VistaButton2.Name = "VistaButton2"
        Me.VistaButton2.SetImageXGap = 0
        Me.VistaButton2.SetImageYGap = 0
        Me.VistaButton2.SetXGap = 0
        Me.VistaButton2.SetYGap = 0
        Me.VistaButton2.Size = New System.Drawing.Size(88, 24)
        Me.VistaButton2.TabIndex = 3
        Me.VistaButton2.Text = "◀ 이전"
        Me.VistaButton2.UseVisualStyleBackColor = True
        '
        'frmUserRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(792, 437)
        Me.Controls.Add(Me.pnlRegStep4)
        Me.Controls.Add(Me.pnlRegStep2)
        Me.Controls.Add(Me.btnNextStep)
        Me.Controls.Add(Me.btnPrevStep)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.pnlRegStep1)
        Me.Controls.Add(Me.pnlRegStep3)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmUserRegister"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "OMR프로 이용신청"
        Me.pnlRegStep4.ResumeLayout(False)
        Me.VistaPanel5.ResumeLayout(False)
        Me.VistaPanel5.PerformLayout()
        Me.pnlRegStep2.ResumeLayout(False)
        Me.NgPanel2.ResumeLayout(False)
        Me.NgPanel2.PerformLayout()
        Me.pnlRegStep1.ResumeLayout(False)
        Me.VistaPanel4.ResumeLayout(False)
        Me.VistaPanel4.PerformLayout()
        Me.pnlRegStep3.ResumeLayout(False)
        Me.VistaPanel1.ResumeLayout(False)
        Me.VistaPanel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlRegStep4 As Panel
    Friend VistaPanel5 As NControlLibrary3.VistaControls.NgPanel
    Friend txtCompanyAddress02 As NControlLibrary3.VistaControls.VistaBox
    Friend txtCompanyAddress01 As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents btnSearchZip As NControlLibrary3.NControlMiniButton
    Friend WithEvents wbZipSearch As WebBrowser
    Friend WithEvents Label4 As Label
    Friend txtBusiness3 As NControlLibrary3.VistaControls.VistaBox
    Friend txtBusiness2 As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label36 As Label
    Friend txtCompanyItem As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label35 As Label
    Friend txtCompanyCondition As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label34 As Label
    Friend txtBusiness1 As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label33 As Label
    Friend txtCompanyName As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label32 As Label
    Friend WithEvents rdoCorporation2 As RadioButton
    Friend WithEvents rdoCorporation1 As RadioButton
    Friend txtCompanyTitle As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label31 As Label
    Friend WithEvents Label21 As Label
    Friend VistaButton3 As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents Label20 As Label
    Friend WithEvents txtEmail As NControlLibrary3.NcontrolEmailValue
    Friend WithEvents Label19 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents txtTel As NControlLibrary3.NControlPhoneValue
    Friend WithEvents Label15 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents txtMobile As NControlLibrary3.NControlPhoneValue
    Friend WithEvents ucPasswordLevel As NControlLibrary3.NControlPasswordLevel
    Friend txtUserPwd As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label13 As Label
    Friend WithEvents Label11 As Label
    Friend txtUserPwd2 As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnMobileAuth As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents pnlRegStep2 As Panel
    Friend WithEvents Label65 As Label
    Friend NgPanel2 As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents chkPersonal As CheckBox
    Friend WithEvents btnPersonalSizeUp As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnPersonalSizeDown As NControlLibrary3.VistaControls.VistaButton
    Friend txtPersonalData As NControlLibrary3.VistaControls.VistaBox
    Friend VistaButton13 As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnNextStep As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnPrevStep As NControlLibrary3.VistaControls.VistaButton
    Friend btnCancel As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents pnlRegStep1 As Panel
    Friend WithEvents Label25 As Label
    Friend VistaPanel4 As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents chkAgreement As CheckBox
    Friend WithEvents btnAgreementSizeUp As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnAgreementSizeDown As NControlLibrary3.VistaControls.VistaButton
    Friend txtAgreement As NControlLibrary3.VistaControls.VistaBox
    Friend VistaButton7 As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents pnlRegStep3 As Panel
    Friend VistaPanel1 As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents btnDuplicate As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend txtUserID As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label5 As Label
    Friend txtName As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents lblName As Label
    Friend WithEvents Label2 As Label
    Friend VistaButton2 As NControlLibrary3.VistaControls.VistaButton
End Class
