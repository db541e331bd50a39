<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUsageFee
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
        Me.VistaPanel1 = New NControlLibrary3.VistaControls.NgPanel()
        Me.rdoPayDivSelBank = New System.Windows.Forms.RadioButton()
        Me.txtServiceName = New NControlLibrary3.VistaControls.VistaBox()
        Me.txtName = New NControlLibrary3.VistaControls.VistaBox()
        Me.txtServicePrice = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.rdoPayDivOnline = New System.Windows.Forms.RadioButton()
        Me.rdoPayDivCredit = New System.Windows.Forms.RadioButton()
        Me.VistaPanel19 = New NControlLibrary3.VistaControls.NgPanel()
        Me.lvService = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label11 = New System.Windows.Forms.Label()
        Me.VistaPanel1.SuspendLayout()
        Me.VistaPanel19.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(448, 408)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(544, 408)
        Me.btnCancel.Text = "취소"
        '
        'VistaPanel1
        '
        Me.VistaPanel1.Controls.Add(Me.rdoPayDivSelBank)
        Me.VistaPanel1.Controls.Add(Me.txtServiceName)
        Me.VistaPanel1.Controls.Add(Me.txtName)
        Me.VistaPanel1.Controls.Add(Me.txtServicePrice)
        Me.VistaPanel1.Controls.Add(Me.Label17)
        Me.VistaPanel1.Controls.Add(Me.Label5)
        Me.VistaPanel1.Controls.Add(Me.Label4)
        Me.VistaPanel1.Controls.Add(Me.Label6)
        Me.VistaPanel1.Controls.Add(Me.Label2)
        Me.VistaPanel1.Controls.Add(Me.Label3)
        Me.VistaPanel1.Controls.Add(Me.rdoPayDivOnline)
        Me.VistaPanel1.Controls.Add(Me.rdoPayDivCredit)
        Me.VistaPanel1.Location = New System.Drawing.Point(8, 216)
        Me.VistaPanel1.Name = "VistaPanel1"
        Me.VistaPanel1.Size = New System.Drawing.Size(624, 184)
        Me.VistaPanel1.Style3D = True
        Me.VistaPanel1.StyleNo = False
        Me.VistaPanel1.StyleNoOutLine = False
        Me.VistaPanel1.StyleToolBar = False
        Me.VistaPanel1.TabIndex = 26
        '
        'rdoPayDivSelBank
        '
        Me.rdoPayDivSelBank.BackColor = System.Drawing.Color.Transparent
        Me.rdoPayDivSelBank.Location = New System.Drawing.Point(208, 112)
        Me.rdoPayDivSelBank.Name = "rdoPayDivSelBank"
        Me.rdoPayDivSelBank.Size = New System.Drawing.Size(120, 24)
        Me.rdoPayDivSelBank.TabIndex = 9
        Me.rdoPayDivSelBank.Tag = "B"
        Me.rdoPayDivSelBank.Text = "실시간 계좌이체"
        Me.rdoPayDivSelBank.UseVisualStyleBackColor = False
        '
        'txtServiceName
        '
        Me.txtServiceName.BackColor = System.Drawing.Color.White
        Me.txtServiceName.fnSetEnterToTabTF = False
        Me.txtServiceName.ForeColor = System.Drawing.Color.Black
        Me.txtServiceName.InputAutoComma = False
        Me.txtServiceName.InputDecimalPoint = False
        Me.txtServiceName.InputMinus = False
        Me.txtServiceName.InputNumber = False
        Me.txtServiceName.InputPlus = False
        Me.txtServiceName.InputRequire = False
        Me.txtServiceName.Location = New System.Drawing.Point(128, 48)
        Me.txtServiceName.MaxLength = 100
        Me.txtServiceName.Name = "txtServiceName"
        Me.txtServiceName.ReadOnly = True
        Me.txtServiceName.SetBackColorChange = True
        Me.txtServiceName.Size = New System.Drawing.Size(144, 21)
        Me.txtServiceName.TabIndex = 2
        Me.txtServiceName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtServiceName.TextDefault = ""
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
        Me.txtName.Location = New System.Drawing.Point(128, 144)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.SetBackColorChange = True
        Me.txtName.Size = New System.Drawing.Size(144, 21)
        Me.txtName.TabIndex = 13
        Me.txtName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.txtName.TextDefault = ""
        '
        'txtServicePrice
        '
        Me.txtServicePrice.BackColor = System.Drawing.Color.White
        Me.txtServicePrice.fnSetEnterToTabTF = False
        Me.txtServicePrice.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtServicePrice.ForeColor = System.Drawing.Color.Black
        Me.txtServicePrice.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtServicePrice.InputAutoComma = True
        Me.txtServicePrice.InputDecimalPoint = False
        Me.txtServicePrice.InputMinus = False
        Me.txtServicePrice.InputNumber = True
        Me.txtServicePrice.InputPlus = False
        Me.txtServicePrice.InputRequire = False
        Me.txtServicePrice.Location = New System.Drawing.Point(128, 80)
        Me.txtServicePrice.MaxLength = 10
        Me.txtServicePrice.Name = "txtServicePrice"
        Me.txtServicePrice.ReadOnly = True
        Me.txtServicePrice.SetBackColorChange = True
        Me.txtServicePrice.Size = New System.Drawing.Size(120, 21)
        Me.txtServicePrice.TabIndex = 5
        Me.txtServicePrice.Text = "0"
        Me.txtServicePrice.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.txtServicePrice.TextDefault = ""
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label17.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label17.Location = New System.Drawing.Point(16, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(144, 23)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "요금 결제"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 144)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 23)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "신청인:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(100, 23)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "결제 방법:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(256, 80)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(16, 23)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "원"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(100, 23)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "상품명:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "결제 금액:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoPayDivOnline
        '
        Me.rdoPayDivOnline.BackColor = System.Drawing.Color.Transparent
        Me.rdoPayDivOnline.Location = New System.Drawing.Point(328, 112)
        Me.rdoPayDivOnline.Name = "rdoPayDivOnline"
        Me.rdoPayDivOnline.Size = New System.Drawing.Size(112, 24)
        Me.rdoPayDivOnline.TabIndex = 11
        Me.rdoPayDivOnline.Tag = "C"
        Me.rdoPayDivOnline.Text = "무통장 입금"
        Me.rdoPayDivOnline.UseVisualStyleBackColor = False
        '
        'rdoPayDivCredit
        '
        Me.rdoPayDivCredit.BackColor = System.Drawing.Color.Transparent
        Me.rdoPayDivCredit.Checked = True
        Me.rdoPayDivCredit.Location = New System.Drawing.Point(128, 112)
        Me.rdoPayDivCredit.Name = "rdoPayDivCredit"
        Me.rdoPayDivCredit.Size = New System.Drawing.Size(120, 24)
        Me.rdoPayDivCredit.TabIndex = 8
        Me.rdoPayDivCredit.TabStop = True
        Me.rdoPayDivCredit.Tag = "A"
        Me.rdoPayDivCredit.Text = "신용카드"
        Me.rdoPayDivCredit.UseVisualStyleBackColor = False
        '
        'VistaPanel19
        '
        Me.VistaPanel19.Controls.Add(Me.lvService)
        Me.VistaPanel19.Controls.Add(Me.Label11)
        Me.VistaPanel19.Location = New System.Drawing.Point(8, 8)
        Me.VistaPanel19.Name = "VistaPanel19"
        Me.VistaPanel19.Size = New System.Drawing.Size(624, 197)
        Me.VistaPanel19.Style3D = True
        Me.VistaPanel19.StyleNo = False
        Me.VistaPanel19.StyleNoOutLine = False
        Me.VistaPanel19.StyleToolBar = False
        Me.VistaPanel19.TabIndex = 25
        '
        'lvService
        '
        Me.lvService.AllowColumnReorder = True
        Me.lvService.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvService.AutoSizeColumn = False
        Me.lvService.AutoSort = True
        Me.lvService.AutoSortEndUpdate = True
        Me.lvService.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader4, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader5})
        Me.lvService.fnSetColumnSizeSaveTF = True
        Me.lvService.FullRowSelect = True
        Me.lvService.GridLines = True
        Me.lvService.HideSelection = False
        Me.lvService.Location = New System.Drawing.Point(8, 48)
        Me.lvService.MultiSelect = False
        Me.lvService.Name = "lvService"
        Me.lvService.Size = New System.Drawing.Size(600, 128)
        Me.lvService.TabIndex = 4
        Me.lvService.UseCompatibleStateImageBehavior = False
        Me.lvService.vcCurrentIndex = -1
        Me.lvService.vcCurrentListItemKey = ""
        Me.lvService.vcSelectedIndex = -1
        Me.lvService.View = System.Windows.Forms.View.Details
        Me.lvService.VScrollPosition = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "상품명"
        Me.ColumnHeader1.Width = 200
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "기간"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader4.Width = 100
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "이용요금(VAT 포함)"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader2.Width = 150
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Width = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Width = 0
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label11.Location = New System.Drawing.Point(16, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(144, 23)
        Me.Label11.TabIndex = 0
        Me.Label11.Text = "상품 선택"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmUsageFee
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(640, 437)
        Me.Controls.Add(Me.VistaPanel1)
        Me.Controls.Add(Me.VistaPanel19)
        Me.Name = "frmUsageFee"
        Me.Text = "이용권 구매"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.VistaPanel19, 0)
        Me.Controls.SetChildIndex(Me.VistaPanel1, 0)
        Me.VistaPanel1.ResumeLayout(False)
        Me.VistaPanel1.PerformLayout()
        Me.VistaPanel19.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend VistaPanel1 As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents rdoPayDivSelBank As System.Windows.Forms.RadioButton
    Friend txtServiceName As NControlLibrary3.VistaControls.VistaBox
    Friend txtName As NControlLibrary3.VistaControls.VistaBox
    Friend txtServicePrice As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents rdoPayDivOnline As System.Windows.Forms.RadioButton
    Friend WithEvents rdoPayDivCredit As System.Windows.Forms.RadioButton
    Friend VistaPanel19 As NControlLibrary3.VistaControls.NgPanel
    Public WithEvents lvService As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label11 As System.Windows.Forms.Label
End Class
