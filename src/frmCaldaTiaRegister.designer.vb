<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaldaTiaRegister
    Inherits _00frmShowDialog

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
        Dim dgvAnswerColumn1CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvAnswerColumn3CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim dgvAnswerColumn4CellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.nudQuestionCount05 = New System.Windows.Forms.NumericUpDown()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.nudQuestionCount04 = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.nudQuestionCount03 = New System.Windows.Forms.NumericUpDown()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.nudQuestionCount02 = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.nudQuestionCount01 = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.pnlAnswer = New System.Windows.Forms.Panel()
        Me.pnlAnswerChange = New NControlLibrary3.VistaControls.NgPanel()
        Me.pnlSign = New NControlLibrary3.VistaControls.NgPanel()
        Me.txtKsNetNotice = New System.Windows.Forms.Label()
        Me.dgvAnswer = New System.Windows.Forms.DataGridView()
        Me.dgvColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.dgvColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnInsert = New NControlLibrary3.VistaControls.VistaButton()
        Me.pnlInfo.SuspendLayout()
        CType(Me.nudQuestionCount05, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudQuestionCount04, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudQuestionCount03, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudQuestionCount02, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudQuestionCount01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlAnswer.SuspendLayout()
        Me.pnlAnswerChange.SuspendLayout()
        CType(Me.dgvAnswer, System.ComponentModel.ISupportInitialize).BeginInit()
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
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.Label12)
        Me.pnlInfo.Controls.Add(Me.nudQuestionCount05)
        Me.pnlInfo.Controls.Add(Me.Label11)
        Me.pnlInfo.Controls.Add(Me.nudQuestionCount04)
        Me.pnlInfo.Controls.Add(Me.Label10)
        Me.pnlInfo.Controls.Add(Me.nudQuestionCount03)
        Me.pnlInfo.Controls.Add(Me.Label9)
        Me.pnlInfo.Controls.Add(Me.nudQuestionCount02)
        Me.pnlInfo.Controls.Add(Me.Label8)
        Me.pnlInfo.Controls.Add(Me.nudQuestionCount01)
        Me.pnlInfo.Controls.Add(Me.Label1)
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
        Me.pnlInfo.Size = New System.Drawing.Size(928, 306)
        Me.pnlInfo.TabIndex = 6
        '
        'Label12
        '
        Me.Label12.BackColor = System.Drawing.Color.Transparent
        Me.Label12.Location = New System.Drawing.Point(352, 200)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 23)
        Me.Label12.TabIndex = 46
        Me.Label12.Text = "문항"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudQuestionCount05
        '
        Me.nudQuestionCount05.Location = New System.Drawing.Point(280, 201)
        Me.nudQuestionCount05.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudQuestionCount05.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQuestionCount05.Name = "nudQuestionCount05"
        Me.nudQuestionCount05.Size = New System.Drawing.Size(64, 21)
        Me.nudQuestionCount05.TabIndex = 10
        Me.nudQuestionCount05.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudQuestionCount05.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label11
        '
        Me.Label11.BackColor = System.Drawing.Color.Transparent
        Me.Label11.Location = New System.Drawing.Point(352, 168)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 23)
        Me.Label11.TabIndex = 44
        Me.Label11.Text = "문항"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudQuestionCount04
        '
        Me.nudQuestionCount04.Location = New System.Drawing.Point(280, 169)
        Me.nudQuestionCount04.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudQuestionCount04.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQuestionCount04.Name = "nudQuestionCount04"
        Me.nudQuestionCount04.Size = New System.Drawing.Size(64, 21)
        Me.nudQuestionCount04.TabIndex = 8
        Me.nudQuestionCount04.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudQuestionCount04.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Transparent
        Me.Label10.Location = New System.Drawing.Point(352, 136)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(32, 23)
        Me.Label10.TabIndex = 42
        Me.Label10.Text = "문항"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudQuestionCount03
        '
        Me.nudQuestionCount03.Location = New System.Drawing.Point(280, 137)
        Me.nudQuestionCount03.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudQuestionCount03.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQuestionCount03.Name = "nudQuestionCount03"
        Me.nudQuestionCount03.Size = New System.Drawing.Size(64, 21)
        Me.nudQuestionCount03.TabIndex = 6
        Me.nudQuestionCount03.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudQuestionCount03.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Transparent
        Me.Label9.Location = New System.Drawing.Point(352, 104)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(32, 23)
        Me.Label9.TabIndex = 40
        Me.Label9.Text = "문항"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudQuestionCount02
        '
        Me.nudQuestionCount02.Location = New System.Drawing.Point(280, 105)
        Me.nudQuestionCount02.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudQuestionCount02.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQuestionCount02.Name = "nudQuestionCount02"
        Me.nudQuestionCount02.Size = New System.Drawing.Size(64, 21)
        Me.nudQuestionCount02.TabIndex = 4
        Me.nudQuestionCount02.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudQuestionCount02.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Location = New System.Drawing.Point(352, 72)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(32, 23)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "문항"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'nudQuestionCount01
        '
        Me.nudQuestionCount01.Location = New System.Drawing.Point(280, 73)
        Me.nudQuestionCount01.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.nudQuestionCount01.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudQuestionCount01.Name = "nudQuestionCount01"
        Me.nudQuestionCount01.Size = New System.Drawing.Size(64, 21)
        Me.nudQuestionCount01.TabIndex = 2
        Me.nudQuestionCount01.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.nudQuestionCount01.Value = New Decimal(New Integer() {20, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(16, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(896, 23)
        Me.Label1.TabIndex = 33
        Me.Label1.Text = "01. 시험지 정보"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 40)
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
        Me.txtExampleTitle.Location = New System.Drawing.Point(112, 41)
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
        Me.dtpRegDate.Location = New System.Drawing.Point(112, 232)
        Me.dtpRegDate.Name = "dtpRegDate"
        Me.dtpRegDate.Size = New System.Drawing.Size(160, 21)
        Me.dtpRegDate.TabIndex = 11
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Location = New System.Drawing.Point(16, 231)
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
        Me.cboSubject05.Location = New System.Drawing.Point(112, 200)
        Me.cboSubject05.Name = "cboSubject05"
        Me.cboSubject05.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject05.TabIndex = 9
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Location = New System.Drawing.Point(16, 72)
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
        Me.cboSubject04.Location = New System.Drawing.Point(112, 168)
        Me.cboSubject04.Name = "cboSubject04"
        Me.cboSubject04.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject04.TabIndex = 7
        '
        'cboSubject01
        '
        Me.cboSubject01.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject01.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject01.FormattingEnabled = True
        Me.cboSubject01.Location = New System.Drawing.Point(112, 72)
        Me.cboSubject01.Name = "cboSubject01"
        Me.cboSubject01.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject01.TabIndex = 1
        '
        'cboSubject03
        '
        Me.cboSubject03.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject03.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject03.FormattingEnabled = True
        Me.cboSubject03.Location = New System.Drawing.Point(112, 136)
        Me.cboSubject03.Name = "cboSubject03"
        Me.cboSubject03.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject03.TabIndex = 5
        '
        'cboSubject02
        '
        Me.cboSubject02.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSubject02.Font = New System.Drawing.Font("굴림", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cboSubject02.FormattingEnabled = True
        Me.cboSubject02.Location = New System.Drawing.Point(112, 104)
        Me.cboSubject02.Name = "cboSubject02"
        Me.cboSubject02.Size = New System.Drawing.Size(160, 21)
        Me.cboSubject02.TabIndex = 3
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
        Me.pnlAnswer.TabIndex = 7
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
        Me.dgvAnswer.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvColumn1, Me.dgvColumn2, Me.dgvColumn3, Me.dgvColumn4})
        Me.dgvAnswer.Location = New System.Drawing.Point(16, 40)
        Me.dgvAnswer.Name = "dgvAnswer"
        Me.dgvAnswer.RowTemplate.Height = 23
        Me.dgvAnswer.Size = New System.Drawing.Size(896, 392)
        Me.dgvAnswer.TabIndex = 0
        '
        'dgvColumn1
        '
        dgvAnswerColumn1CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvColumn1.DefaultCellStyle = dgvAnswerColumn1CellStyle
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
        dgvAnswerColumn3CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        dgvAnswerColumn3CellStyle.Format = "N0"
        dgvAnswerColumn3CellStyle.NullValue = Nothing
        Me.dgvColumn3.DefaultCellStyle = dgvAnswerColumn3CellStyle
        Me.dgvColumn3.HeaderText = "정답"
        Me.dgvColumn3.Name = "dgvColumn3"
        '
        'dgvColumn4
        '
        dgvAnswerColumn4CellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.dgvColumn4.DefaultCellStyle = dgvAnswerColumn4CellStyle
        Me.dgvColumn4.HeaderText = "배점"
        Me.dgvColumn4.Name = "dgvColumn4"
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
        'btnInsert
        '
        Me.btnInsert.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnInsert.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.BlueShiny
        Me.btnInsert.Location = New System.Drawing.Point(658, 776)
        Me.btnInsert.Name = "btnInsert"
        Me.btnInsert.SetImageXGap = 0
        Me.btnInsert.SetImageYGap = 0
        Me.btnInsert.SetXGap = 0
        Me.btnInsert.SetYGap = 0
        Me.btnInsert.Size = New System.Drawing.Size(88, 24)
        Me.btnInsert.TabIndex = 8
        Me.btnInsert.Text = "정답 입력"
        Me.btnInsert.UseVisualStyleBackColor = True
        '
        'frmCaldaTiaRegister
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(944, 805)
        Me.Controls.Add(Me.btnInsert)
        Me.Controls.Add(Me.pnlAnswer)
        Me.Controls.Add(Me.pnlInfo)
        Me.Name = "frmCaldaTiaRegister"
        Me.Text = "상시시험 시험지 등록"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.pnlInfo, 0)
        Me.Controls.SetChildIndex(Me.pnlAnswer, 0)
        Me.Controls.SetChildIndex(Me.btnInsert, 0)
        Me.pnlInfo.ResumeLayout(False)
        Me.pnlInfo.PerformLayout()
        CType(Me.nudQuestionCount05, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudQuestionCount04, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudQuestionCount03, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudQuestionCount02, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudQuestionCount01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlAnswer.ResumeLayout(False)
        Me.pnlAnswerChange.ResumeLayout(False)
        CType(Me.dgvAnswer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents nudQuestionCount05 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents nudQuestionCount04 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents nudQuestionCount03 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents nudQuestionCount02 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents nudQuestionCount01 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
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
    Friend WithEvents pnlAnswer As System.Windows.Forms.Panel
    Friend WithEvents dgvAnswer As System.Windows.Forms.DataGridView
    Friend WithEvents dgvColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents dgvColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Public WithEvents btnInsert As NControlLibrary3.VistaControls.VistaButton
    Friend pnlAnswerChange As NControlLibrary3.VistaControls.NgPanel
    Friend pnlSign As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents txtKsNetNotice As System.Windows.Forms.Label
End Class
