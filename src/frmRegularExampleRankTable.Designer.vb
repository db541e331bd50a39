<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegularExampleRankTable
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

    'Windows Form 디자이너를 사용하여 수정할 수 있습니다.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lvRegular = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnPreview = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnPrint = New NControlLibrary3.VistaControls.VistaButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoType2 = New System.Windows.Forms.RadioButton()
        Me.rdoType1 = New System.Windows.Forms.RadioButton()
        Me.chkHideName = New System.Windows.Forms.CheckBox()
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.lblDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblExampleTitle = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.pnlInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(336, 417)
        Me.btnOK.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(432, 417)
        '
        'lvRegular
        '
        Me.lvRegular.AllowColumnReorder = True
        Me.lvRegular.AutoSizeColumn = False
        Me.lvRegular.AutoSort = True
        Me.lvRegular.AutoSortEndUpdate = True
        Me.lvRegular.CheckBoxes = True
        Me.lvRegular.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5})
        Me.lvRegular.Enabled = False
        Me.lvRegular.fnSetColumnSizeSaveTF = True
        Me.lvRegular.FullRowSelect = True
        Me.lvRegular.GridLines = True
        Me.lvRegular.HideSelection = False
        Me.lvRegular.Location = New System.Drawing.Point(8, 105)
        Me.lvRegular.Name = "lvRegular"
        Me.lvRegular.Size = New System.Drawing.Size(512, 211)
        Me.lvRegular.TabIndex = 88
        Me.lvRegular.TabStop = False
        Me.lvRegular.UseCompatibleStateImageBehavior = False
        Me.lvRegular.vcCurrentIndex = -1
        Me.lvRegular.vcCurrentListItemKey = ""
        Me.lvRegular.vcSelectedIndex = -1
        Me.lvRegular.View = System.Windows.Forms.View.Details
        Me.lvRegular.VScrollPosition = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "직렬명"
        Me.ColumnHeader5.Width = 300
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.btnPreview.Location = New System.Drawing.Point(104, 414)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.SetImageXGap = 0
        Me.btnPreview.SetImageYGap = 0
        Me.btnPreview.SetXGap = 0
        Me.btnPreview.SetYGap = 0
        Me.btnPreview.Size = New System.Drawing.Size(88, 24)
        Me.btnPreview.TabIndex = 86
        Me.btnPreview.Text = "미리보기"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Gray
        Me.btnPrint.Location = New System.Drawing.Point(8, 414)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.SetImageXGap = 0
        Me.btnPrint.SetImageYGap = 0
        Me.btnPrint.SetXGap = 0
        Me.btnPrint.SetYGap = 0
        Me.btnPrint.Size = New System.Drawing.Size(88, 24)
        Me.btnPrint.TabIndex = 87
        Me.btnPrint.Text = "바로 출력"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rdoType2)
        Me.Panel1.Controls.Add(Me.rdoType1)
        Me.Panel1.Controls.Add(Me.chkHideName)
        Me.Panel1.Location = New System.Drawing.Point(8, 321)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 88)
        Me.Panel1.TabIndex = 85
        '
        'rdoType2
        '
        Me.rdoType2.BackColor = System.Drawing.Color.Transparent
        Me.rdoType2.Enabled = False
        Me.rdoType2.ForeColor = System.Drawing.Color.Black
        Me.rdoType2.Location = New System.Drawing.Point(88, 48)
        Me.rdoType2.Name = "rdoType2"
        Me.rdoType2.Size = New System.Drawing.Size(72, 24)
        Me.rdoType2.TabIndex = 19
        Me.rdoType2.Text = "여자"
        Me.rdoType2.UseVisualStyleBackColor = False
        '
        'rdoType1
        '
        Me.rdoType1.BackColor = System.Drawing.Color.Transparent
        Me.rdoType1.Enabled = False
        Me.rdoType1.ForeColor = System.Drawing.Color.Black
        Me.rdoType1.Location = New System.Drawing.Point(16, 48)
        Me.rdoType1.Name = "rdoType1"
        Me.rdoType1.Size = New System.Drawing.Size(72, 24)
        Me.rdoType1.TabIndex = 18
        Me.rdoType1.Text = "남자"
        Me.rdoType1.UseVisualStyleBackColor = False
        '
        'chkHideName
        '
        Me.chkHideName.Location = New System.Drawing.Point(16, 16)
        Me.chkHideName.Name = "chkHideName"
        Me.chkHideName.Size = New System.Drawing.Size(200, 24)
        Me.chkHideName.TabIndex = 0
        Me.chkHideName.Text = "이름 숨기기"
        Me.chkHideName.UseVisualStyleBackColor = True
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.lblDate)
        Me.pnlInfo.Controls.Add(Me.Label5)
        Me.pnlInfo.Controls.Add(Me.lblExampleTitle)
        Me.pnlInfo.Controls.Add(Me.Label4)
        Me.pnlInfo.Location = New System.Drawing.Point(8, 9)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(512, 88)
        Me.pnlInfo.TabIndex = 84
        '
        'lblDate
        '
        Me.lblDate.BackColor = System.Drawing.Color.Transparent
        Me.lblDate.Location = New System.Drawing.Point(120, 48)
        Me.lblDate.Margin = New System.Windows.Forms.Padding(0)
        Me.lblDate.Name = "lblDate"
        Me.lblDate.Size = New System.Drawing.Size(376, 23)
        Me.lblDate.TabIndex = 34
        Me.lblDate.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 23)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "등록일자:"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblExampleTitle
        '
        Me.lblExampleTitle.BackColor = System.Drawing.Color.Transparent
        Me.lblExampleTitle.Location = New System.Drawing.Point(120, 16)
        Me.lblExampleTitle.Margin = New System.Windows.Forms.Padding(0)
        Me.lblExampleTitle.Name = "lblExampleTitle"
        Me.lblExampleTitle.Size = New System.Drawing.Size(376, 23)
        Me.lblExampleTitle.TabIndex = 5
        Me.lblExampleTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.Location = New System.Drawing.Point(17, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 23)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "시험명:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmRegularExampleRankTable
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(528, 446)
        Me.Controls.Add(Me.lvRegular)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlInfo)
        Me.Name = "frmRegularExampleRankTable"
        Me.Text = "순위표 출력"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.pnlInfo, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.btnPrint, 0)
        Me.Controls.SetChildIndex(Me.btnPreview, 0)
        Me.Controls.SetChildIndex(Me.lvRegular, 0)
        Me.Panel1.ResumeLayout(False)
        Me.pnlInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend lvRegular As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnPreview As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnPrint As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoType2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoType1 As System.Windows.Forms.RadioButton
    Friend WithEvents chkHideName As System.Windows.Forms.CheckBox
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblExampleTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label

End Class
