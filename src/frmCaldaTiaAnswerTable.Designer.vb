<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaldaTiaAnswerTable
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
        Me.components = New System.ComponentModel.Container()
        Me.btnPreview = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnPrint = New NControlLibrary3.VistaControls.VistaButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lvSubject = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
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
        Me.btnOK.Location = New System.Drawing.Point(336, 366)
        Me.btnOK.Visible = False
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(432, 366)
        '
        'btnPreview
        '
        Me.btnPreview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPreview.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.BlueGlass
        Me.btnPreview.Location = New System.Drawing.Point(104, 368)
        Me.btnPreview.Name = "btnPreview"
        Me.btnPreview.SetImageXGap = 0
        Me.btnPreview.SetImageYGap = 0
        Me.btnPreview.SetXGap = 0
        Me.btnPreview.SetYGap = 0
        Me.btnPreview.Size = New System.Drawing.Size(88, 24)
        Me.btnPreview.TabIndex = 80
        Me.btnPreview.Text = "미리보기"
        Me.btnPreview.UseVisualStyleBackColor = True
        '
        'btnPrint
        '
        Me.btnPrint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrint.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.BlueGlass
        Me.btnPrint.Location = New System.Drawing.Point(8, 368)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.SetImageXGap = 0
        Me.btnPrint.SetImageYGap = 0
        Me.btnPrint.SetXGap = 0
        Me.btnPrint.SetYGap = 0
        Me.btnPrint.Size = New System.Drawing.Size(88, 24)
        Me.btnPrint.TabIndex = 81
        Me.btnPrint.Text = "바로 출력"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lvSubject)
        Me.Panel1.Location = New System.Drawing.Point(8, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 254)
        Me.Panel1.TabIndex = 79
        '
        'lvSubject
        '
        Me.lvSubject.AllowColumnReorder = True
        Me.lvSubject.AutoSizeColumn = False
        Me.lvSubject.AutoSort = True
        Me.lvSubject.AutoSortEndUpdate = True
        Me.lvSubject.CheckBoxes = True
        Me.lvSubject.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5})
        Me.lvSubject.fnSetColumnSizeSaveTF = True
        Me.lvSubject.FullRowSelect = True
        Me.lvSubject.GridLines = True
        Me.lvSubject.HideSelection = False
        Me.lvSubject.Location = New System.Drawing.Point(16, 16)
        Me.lvSubject.Name = "lvSubject"
        Me.lvSubject.Size = New System.Drawing.Size(480, 211)
        Me.lvSubject.TabIndex = 37
        Me.lvSubject.TabStop = False
        Me.lvSubject.UseCompatibleStateImageBehavior = False
        Me.lvSubject.vcCurrentIndex = -1
        Me.lvSubject.vcCurrentListItemKey = ""
        Me.lvSubject.vcSelectedIndex = -1
        Me.lvSubject.View = System.Windows.Forms.View.Details
        Me.lvSubject.VScrollPosition = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "과목명"
        Me.ColumnHeader5.Width = 300
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.lblDate)
        Me.pnlInfo.Controls.Add(Me.Label5)
        Me.pnlInfo.Controls.Add(Me.lblExampleTitle)
        Me.pnlInfo.Controls.Add(Me.Label4)
        Me.pnlInfo.Location = New System.Drawing.Point(8, 10)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(512, 88)
        Me.pnlInfo.TabIndex = 78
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
        'frmCaldaTiaAnswerTable
        '
        Me.AcceptButton = Nothing
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(528, 397)
        Me.Controls.Add(Me.btnPreview)
        Me.Controls.Add(Me.btnPrint)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlInfo)
        Me.Name = "frmCaldaTiaAnswerTable"
        Me.Text = "문항 분석표 출력"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.pnlInfo, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.Controls.SetChildIndex(Me.btnPrint, 0)
        Me.Controls.SetChildIndex(Me.btnPreview, 0)
        Me.Panel1.ResumeLayout(False)
        Me.pnlInfo.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents btnPreview As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnPrint As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend lvSubject As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lblDate As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblExampleTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
