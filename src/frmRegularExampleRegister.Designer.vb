<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegularExampleRegister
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnInsert = New NControlLibrary3.VistaControls.VistaButton()
        Me.pnlAnswer = New System.Windows.Forms.Panel()
        Me.pnlAnswerChange = New NControlLibrary3.VistaControls.NgPanel()
        Me.pnlSign = New NControlLibrary3.VistaControls.NgPanel()
        Me.txtKsNetNotice = New System.Windows.Forms.Label()
        Me.dgvAnswer = New System.Windows.Forms.DataGridView()
        Me.dgvColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.cboSubject20 = New System.Windows.Forms.ComboBox()
        Me.cboSubject19 = New System.Windows.Forms.ComboBox()
        Me.cboSubject16 = New System.Windows.Forms.ComboBox()
        Me.cboSubject18 = New System.Windows.Forms.ComboBox()
        Me.cboSubject17 = New System.Windows.Forms.ComboBox()
        Me.cboSubject15 = New System.Windows.Forms.ComboBox()
        Me.cboSubject14 = New System.Windows.Forms.ComboBox()
        Me.cboSubject11 = New System.Windows.Forms.ComboBox()
        Me.cboSubject13 = New System.Windows.Forms.ComboBox()
        Me.cboSubject12 = New System.Windows.Forms.ComboBox()
        Me.cboSubject10 = New System.Windows.Forms.ComboBox()
        Me.cboSubject09 = New System.Windows.Forms.ComboBox()
        Me.cboSubject06 = New System.Windows.Forms.ComboBox()
        Me.cboSubject08 = New System.Windows.Forms.ComboBox()
        Me.cboSubject07 = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.rdoType2 = New System.Windows.Forms.RadioButton()
        Me.rdoType3 = New System.Windows.Forms.RadioButton()
        Me.rdoType1 = New System.Windows.Forms.RadioButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtExampleTitle = New NControlLibrary3.VistaControls.VistaBox()
        Me.dtpRegDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboSubject05 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboSubject04 = New System.Windows.Forms.ComboBox()
        Me.cboSubject01 = New System.Windows.Forms.ComboBox()
        Me.cboSubject03 = New System.Windows.Forms.ComboBox()
        Me.cboSubject02 = New System.Windows.Forms.ComboBox()
        Me.pnlAnswer.SuspendLayout()
        Me.pnlAnswerChange.SuspendLayout()
        CType(Me.dgvAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(752, 776)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(848, 776)
        '
        'btnInsert
        '
        Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsert.ButtonColorType = CType(1, NControlLibrary3.VistaControls.VistaButton.ColorType)
        Me.btnInsert.Location = New System.Drawing.Point(658, 774)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.SetImageXGap = 0
        Me.btnInsert.SetImageYGap = 0
        Me.btnInsert.SetXGap = 0
        Me.btnInsert.SetYGap = 0
        Me.btnInsert.Size = New System.Drawing.Size(88, 24)
        Me.btnInsert.TabIndex = 11
        Me.btnInsert.Text = "정답 입력"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'pnlAnswer
        '
        Me.pnlAnswer.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlAnswer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAnswer.Controls.Add(Me.pnlAnswerChange)
        Me.pnlAnswer.Controls.Add(Me.dgvAnswer)
        Me.pnlAnswer.Controls.Add(Me.Label3)
        Me.pnlAnswer.Location = New System.Drawing.Point(9, 320)
        Me.pnlAnswer.Name = "pnlAnswer"
        Me.pnlAnswer.Size = New System.Drawing.Size(928, 448)
        Me.pnlAnswer.TabIndex = 10
        '
        'pnlAnswerChange
        '
        Me.pnlAnswerChange.Controls.Add(Me.pnlSign)
        Me.pnlAnswerChange.Controls.Add(Me.txtKsNetNotice)
        Me.pnlAnswerChange.Location = New System.Drawing.Point(304, 16)
        Me.pnlAnswerChange.Name = "pnlAnswerChange"
        Me.pnlAnswerChange.Size = New System.Drawing.Size(340, 52)
        Me.pnlAnswerChange.Style3D = True
        Me.pnlAnswerChange.StyleNo = False
        Me.pnlAnswerChange.StyleNoOutLine = False
        Me.pnlAnswerChange.StyleToolBar = False
        Me.pnlAnswerChange.TabIndex = 17
        Me.pnlAnswerChange.Visible = False
        '
        'pnlSign
        '
        Me.pnlSign.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlSign.Location = New System.Drawing.Point(42, 48)
        Me.pnlSign.Name = "pnlSign"
        Me.pnlSign.Size = New System.Drawing.Size(256, 128)
        Me.pnlSign.Style3D = True
        Me.pnlSign.StyleNo = False
        Me.pnlSign.StyleNoOutLine = False
        Me.pnlSign.StyleToolBar = False
        Me.pnlSign.TabIndex = 17
        Me.pnlSign.Visible = False
        '
        'txtKsNetNotice
        '
        Me.txtKsNetNotice.BackColor = System.Drawing.Color.Transparent
        Me.txtKsNetNotice.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.txtKsNetNotice.ForeColor = System.Drawing.Color.SteelBlue
        Me.txtKsNetNotice.Location = New System.Drawing.Point(16, 16)
        Me.txtKsNetNotice.Name = "txtKsNetNotice"
        Me.txtKsNetNotice.Size = New System.Drawing.Size(304, 23)
        Me.txtKsNetNotice.TabIndex = 0
        Me.txtKsNetNotice.Text = "체크 된 시험지가 있어 수정이 불가능합니다."
        Me.txtKsNetNotice.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgvAnswer
        '
        Me.dgvAnswer.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvAnswer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvColumn1, Me.dgvColumn2, Me.dgvColumn3, Me.dgvColumn4, Me.dgvColumn5})
        Me.dgvAnswer.Location = New System.Drawing.Point(16, 40)
        Me.dgvAnswer.Name = "dgvAnswer"
        Me.dgvAnswer.RowTemplate.Height = 23
        Me.dgvAnswer.Size = New System.Drawing.Size(896, 392)
        Me.dgvAnswer.TabIndex = 0
        '
        'dgvColumn1
        '
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvColumn1.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvColumn1.HeaderText = "문항"
        Me.dgvColumn1.Name = "dgvColumn1"
        Me.dgvColumn1.ReadOnly = True
        Me.dgvColumn1.Width = 55
        '
        'dgvColumn2
        '
        Me.dgvColumn2.HeaderText = "과목명"
        Me.dgvColumn2.Name = "dgvColumn2"
        Me.dgvColumn2.ReadOnly = True
        Me.dgvColumn2.Width = 120
        '
        'dgvColumn3
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.dgvColumn3.DefaultCellStyle = DataGridViewCellStyle2
        Me.dgvColumn3.HeaderText = "정답"
        Me.dgvColumn3.Name = "dgvColumn3"
        '
        'dgvColumn4
        '
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvColumn4.DefaultCellStyle = DataGridViewCellStyle3
        Me.dgvColumn4.HeaderText = "배점"
        Me.dgvColumn4.Name = "dgvColumn4"
        '
        'dgvColumn5
        '
        Me.dgvColumn5.HeaderText = "코드"
        Me.dgvColumn5.Name = "dgvColumn5"
        Me.dgvColumn5.ReadOnly = True
        Me.dgvColumn5.Visible = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(16, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(896, 23)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "02. 정답 상세 입력"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.cboSubject20)
        Me.pnlInfo.Controls.Add(Me.cboSubject19)
        Me.pnlInfo.Controls.Add(Me.cboSubject16)
        Me.pnlInfo.Controls.Add(Me.cboSubject18)
        Me.pnlInfo.Controls.Add(Me.cboSubject17)
        Me.pnlInfo.Controls.Add(Me.cboSubject15)
        Me.pnlInfo.Controls.Add(Me.cboSubject14)
        Me.pnlInfo.Controls.Add(Me.cboSubject11)
        Me.pnlInfo.Controls.Add(Me.cboSubject13)
        Me.pnlInfo.Controls.Add(Me.cboSubject12)
        Me.pnlInfo.Controls.Add(Me.cboSubject10)
        Me.pnlInfo.Controls.Add(Me.cboSubject09)
        Me.pnlInfo.Controls.Add(Me.cboSubject06)
        Me.pnlInfo.Controls.Add(Me.cboSubject08)
        Me.pnlInfo.Controls.Add(Me.cboSubject07)
        Me.pnlInfo.Controls.Add(Me.Label1)
        Me.pnlInfo.Controls.Add(Me.rdoType2)
        Me.pnlInfo.Controls.Add(Me.rdoType3)
        Me.pnlInfo.Controls.Add(Me.rdoType1)
        Me.pnlInfo.Controls.Add(Me.Label6)
        Me.pnlInfo.Controls.Add(Me.Label4)
        Me.pnlInfo.Controls.Add(Me.txtExampleTitle)
        Me.pnlInfo.Controls.Add(Me.dtpRegDate)
        Me.pnlInfo.Controls.Add(Me.Label5)
        Me.pnlInfo.Controls.Add(Me.cboSubject05)
        Me.pnlInfo.Controls.Add(Me.Label2)
        Me.pnlInfo.Controls.Add(Me.cboSubject04)
        Me.pnlInfo.Controls.Add(Me.cboSubject01)
        Me.pnlInfo.Controls.Add(Me.cboSubject03)
        Me.pnlInfo.Controls.Add(Me.cboSubject02)
        Me.pnlInfo.Location = New System.Drawing.Point(8, 8)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(928, 304)
        Me.pnlInfo.TabIndex = 9
        '
        'cboSubject20
        '
        Me.cboSubject20.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject20.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject20.FormattingEnabled = True
        Me.cboSubject20.Location = New System.Drawing.Point(664, 232)
        Me.cboSubject20.Name = "cboSubject20"
        Me.cboSubject20.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject20.TabIndex = 57
        '
        'cboSubject19
        '
        Me.cboSubject19.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject19.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject19.FormattingEnabled = True
        Me.cboSubject19.Location = New System.Drawing.Point(664, 200)
        Me.cboSubject19.Name = "cboSubject19"
        Me.cboSubject19.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject19.TabIndex = 56
        '
        'cboSubject16
        '
        Me.cboSubject16.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject16.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject16.FormattingEnabled = True
        Me.cboSubject16.Location = New System.Drawing.Point(664, 104)
        Me.cboSubject16.Name = "cboSubject16"
        Me.cboSubject16.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject16.TabIndex = 53
        '
        'cboSubject18
        '
        Me.cboSubject18.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject18.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject18.FormattingEnabled = True
        Me.cboSubject18.Location = New System.Drawing.Point(664, 168)
        Me.cboSubject18.Name = "cboSubject18"
        Me.cboSubject18.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject18.TabIndex = 55
        '
        'cboSubject17
        '
        Me.cboSubject17.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject17.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject17.FormattingEnabled = True
        Me.cboSubject17.Location = New System.Drawing.Point(664, 136)
        Me.cboSubject17.Name = "cboSubject17"
        Me.cboSubject17.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject17.TabIndex = 54
        '
        'cboSubject15
        '
        Me.cboSubject15.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject15.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject15.FormattingEnabled = True
        Me.cboSubject15.Location = New System.Drawing.Point(480, 232)
        Me.cboSubject15.Name = "cboSubject15"
        Me.cboSubject15.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject15.TabIndex = 52
        '
        'cboSubject14
        '
        Me.cboSubject14.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject14.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject14.FormattingEnabled = True
        Me.cboSubject14.Location = New System.Drawing.Point(480, 200)
        Me.cboSubject14.Name = "cboSubject14"
        Me.cboSubject14.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject14.TabIndex = 51
        '
        'cboSubject11
        '
        Me.cboSubject11.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject11.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject11.FormattingEnabled = True
        Me.cboSubject11.Location = New System.Drawing.Point(480, 104)
        Me.cboSubject11.Name = "cboSubject11"
        Me.cboSubject11.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject11.TabIndex = 48
        '
        'cboSubject13
        '
        Me.cboSubject13.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject13.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject13.FormattingEnabled = True
        Me.cboSubject13.Location = New System.Drawing.Point(480, 168)
        Me.cboSubject13.Name = "cboSubject13"
        Me.cboSubject13.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject13.TabIndex = 50
        '
        'cboSubject12
        '
        Me.cboSubject12.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject12.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject12.FormattingEnabled = True
        Me.cboSubject12.Location = New System.Drawing.Point(480, 136)
        Me.cboSubject12.Name = "cboSubject12"
        Me.cboSubject12.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject12.TabIndex = 49
        '
        'cboSubject10
        '
        Me.cboSubject10.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject10.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject10.FormattingEnabled = True
        Me.cboSubject10.Location = New System.Drawing.Point(296, 232)
        Me.cboSubject10.Name = "cboSubject10"
        Me.cboSubject10.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject10.TabIndex = 47
        '
        'cboSubject09
        '
        Me.cboSubject09.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject09.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject09.FormattingEnabled = True
        Me.cboSubject09.Location = New System.Drawing.Point(296, 200)
        Me.cboSubject09.Name = "cboSubject09"
        Me.cboSubject09.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject09.TabIndex = 46
        '
        'cboSubject06
        '
        Me.cboSubject06.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject06.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject06.FormattingEnabled = True
        Me.cboSubject06.Location = New System.Drawing.Point(296, 104)
        Me.cboSubject06.Name = "cboSubject06"
        Me.cboSubject06.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject06.TabIndex = 43
        '
        'cboSubject08
        '
        Me.cboSubject08.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject08.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject08.FormattingEnabled = True
        Me.cboSubject08.Location = New System.Drawing.Point(296, 168)
        Me.cboSubject08.Name = "cboSubject08"
        Me.cboSubject08.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject08.TabIndex = 45
        '
        'cboSubject07
        '
        Me.cboSubject07.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject07.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject07.FormattingEnabled = True
        Me.cboSubject07.Location = New System.Drawing.Point(296, 136)
        Me.cboSubject07.Name = "cboSubject07"
        Me.cboSubject07.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject07.TabIndex = 44
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(896, 23)
        Me.Label1.TabIndex = 42
        Me.Label1.Text = "01. 시험지 정보"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rdoType2
        '
        Me.rdoType2.BackColor = System.Drawing.Color.Transparent
        Me.rdoType2.ForeColor = System.Drawing.Color.Blue
        Me.rdoType2.Location = New System.Drawing.Point(232, 40)
        Me.rdoType2.Name = "rdoType2"
        Me.rdoType2.Size = New System.Drawing.Size(112, 24)
        Me.rdoType2.TabIndex = 41
        Me.rdoType2.Text = "경찰(경행경채)"
        Me.rdoType2.UseVisualStyleBackColor = False
        '
        'rdoType3
        '
        Me.rdoType3.BackColor = System.Drawing.Color.Transparent
        Me.rdoType3.ForeColor = System.Drawing.Color.Green
        Me.rdoType3.Location = New System.Drawing.Point(352, 40)
        Me.rdoType3.Name = "rdoType3"
        Me.rdoType3.Size = New System.Drawing.Size(64, 24)
        Me.rdoType3.TabIndex = 40
        Me.rdoType3.Text = "공무원"
        Me.rdoType3.UseVisualStyleBackColor = False
        '
        'rdoType1
        '
        Me.rdoType1.BackColor = System.Drawing.Color.Transparent
        Me.rdoType1.Checked = True
        Me.rdoType1.ForeColor = System.Drawing.Color.Blue
        Me.rdoType1.Location = New System.Drawing.Point(112, 40)
        Me.rdoType1.Name = "rdoType1"
        Me.rdoType1.Size = New System.Drawing.Size(112, 24)
        Me.rdoType1.TabIndex = 39
        Me.rdoType1.TabStop = True
        Me.rdoType1.Text = "경찰(일반공채)"
        Me.rdoType1.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.Transparent
        Me.Label6.Location = New System.Drawing.Point(16, 40)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(88, 23)
        Me.Label6.TabIndex = 38
        Me.Label6.Text = "구분:"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 72)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "시험명:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtExampleTitle
        '
        Me.txtExampleTitle.fnSetEnterToTabTF = False
        Me.txtExampleTitle.ForeColor = System.Drawing.Color.Black
        Me.txtExampleTitle.InputAutoComma = False
        Me.txtExampleTitle.InputDecimalPoint = False
        Me.txtExampleTitle.InputMinus = False
        Me.txtExampleTitle.InputNumber = False
        Me.txtExampleTitle.InputPlus = False
        Me.txtExampleTitle.InputRequire = False
        Me.txtExampleTitle.Location = New System.Drawing.Point(112, 73)
        Me.txtExampleTitle.MaxLength = 40
        Me.txtExampleTitle.Name = "txtExampleTitle"
        Me.txtExampleTitle.SetBackColorChange = True
        Me.txtExampleTitle.Size = New System.Drawing.Size(271, 21)
        Me.txtExampleTitle.TabIndex = 0
        Me.txtExampleTitle.TextDefault = ""
        '
        'dtpRegDate
        '
        Me.dtpRegDate.CustomFormat = "yyyy년 MM월 dd일"
        Me.dtpRegDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpRegDate.Location = New System.Drawing.Point(113, 264)
        Me.dtpRegDate.Name = "dtpRegDate"
        Me.dtpRegDate.Size = New System.Drawing.Size(160, 21)
        Me.dtpRegDate.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 263)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(88, 23)
        Me.Label5.TabIndex = 31
        Me.Label5.Text = "등록일자:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSubject05
        '
        Me.cboSubject05.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject05.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject05.FormattingEnabled = True
        Me.cboSubject05.Location = New System.Drawing.Point(112, 232)
        Me.cboSubject05.Name = "cboSubject05"
        Me.cboSubject05.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject05.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(88, 23)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "과목:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboSubject04
        '
        Me.cboSubject04.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject04.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject04.FormattingEnabled = True
        Me.cboSubject04.Location = New System.Drawing.Point(112, 200)
        Me.cboSubject04.Name = "cboSubject04"
        Me.cboSubject04.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject04.TabIndex = 7
        '
        'cboSubject01
        '
        Me.cboSubject01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject01.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject01.FormattingEnabled = True
        Me.cboSubject01.Location = New System.Drawing.Point(112, 104)
        Me.cboSubject01.Name = "cboSubject01"
        Me.cboSubject01.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject01.TabIndex = 1
        '
        'cboSubject03
        '
        Me.cboSubject03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject03.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject03.FormattingEnabled = True
        Me.cboSubject03.Location = New System.Drawing.Point(112, 168)
        Me.cboSubject03.Name = "cboSubject03"
        Me.cboSubject03.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject03.TabIndex = 5
        '
        'cboSubject02
        '
        Me.cboSubject02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject02.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject02.FormattingEnabled = True
        Me.cboSubject02.Location = New System.Drawing.Point(112, 136)
        Me.cboSubject02.Name = "cboSubject02"
        Me.cboSubject02.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject02.TabIndex = 3
        '
        'frmRegularExampleRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(944, 805)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.pnlAnswer)
        Me.Controls.Add(Me.pnlInfo)
        Me.Name = "frmRegularExampleRegister"
        Me.Text = "정시시험 시험지 등록"
        Me.Controls.SetChildIndex(Me.pnlInfo, 0)
        Me.Controls.SetChildIndex(Me.pnlAnswer, 0)
        Me.Controls.SetChildIndex(Me.btnInsert, 0)
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.pnlAnswer.ResumeLayout(False)
        Me.pnlAnswerChange.ResumeLayout(False)
        CType(Me.dgvAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Public WithEvents btnInsert As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents pnlAnswer As System.Windows.Forms.Panel
    Friend pnlAnswerChange As NControlLibrary3.VistaControls.NgPanel
    Friend pnlSign As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents txtKsNetNotice As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend txtExampleTitle As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents dtpRegDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboSubject05 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboSubject04 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject01 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject03 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject02 As System.Windows.Forms.ComboBox
    Friend WithEvents rdoType2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoType3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoType1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSubject20 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject19 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject16 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject18 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject17 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject15 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject14 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject11 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject13 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject12 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject10 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject09 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject06 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject08 As System.Windows.Forms.ComboBox
    Friend WithEvents cboSubject07 As System.Windows.Forms.ComboBox
    Friend WithEvents dgvAnswer As System.Windows.Forms.DataGridView
    Friend WithEvents dgvColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
