<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmCaldaTiaMark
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
        Me.pnlInfo = New System.Windows.Forms.Panel()
        Me.lblSheetCount = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblExampleTitle = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lvSheet = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.pnlInfo.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Enabled = False
        Me.btnOK.Location = New System.Drawing.Point(336, 366)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(432, 366)
        '
        'pnlInfo
        '
        Me.pnlInfo.BackColor = System.Drawing.Color.WhiteSmoke
        Me.pnlInfo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlInfo.Controls.Add(Me.lblSheetCount)
        Me.pnlInfo.Controls.Add(Me.Label5)
        Me.pnlInfo.Controls.Add(Me.lblExampleTitle)
        Me.pnlInfo.Controls.Add(Me.Label4)
        Me.pnlInfo.Location = New System.Drawing.Point(8, 10)
        Me.pnlInfo.Name = "pnlInfo"
        Me.pnlInfo.Size = New System.Drawing.Size(512, 88)
        Me.pnlInfo.TabIndex = 78
        '
        'lblSheetCount
        '
        Me.lblSheetCount.BackColor = System.Drawing.Color.Transparent
        Me.lblSheetCount.Location = New System.Drawing.Point(120, 48)
        Me.lblSheetCount.Margin = New System.Windows.Forms.Padding(0)
        Me.lblSheetCount.Name = "lblSheetCount"
        Me.lblSheetCount.Size = New System.Drawing.Size(376, 23)
        Me.lblSheetCount.TabIndex = 34
        Me.lblSheetCount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label5.Location = New System.Drawing.Point(16, 48)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(96, 23)
        Me.Label5.TabIndex = 33
        Me.Label5.Text = "답안지:"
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
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.lvSheet)
        Me.Panel1.Location = New System.Drawing.Point(8, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(512, 254)
        Me.Panel1.TabIndex = 79
        '
        'lvSheet
        '
        Me.lvSheet.AutoSizeColumn = False
        Me.lvSheet.AutoSort = False
        Me.lvSheet.AutoSortEndUpdate = False
        Me.lvSheet.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvSheet.fnSetColumnSizeSaveTF = False
        Me.lvSheet.FullRowSelect = True
        Me.lvSheet.GridLines = True
        Me.lvSheet.HideSelection = False
        Me.lvSheet.Location = New System.Drawing.Point(16, 16)
        Me.lvSheet.Name = "lvSheet"
        Me.lvSheet.Size = New System.Drawing.Size(480, 222)
        Me.lvSheet.TabIndex = 37
        Me.lvSheet.TabStop = False
        Me.lvSheet.UseCompatibleStateImageBehavior = False
        Me.lvSheet.vcCurrentIndex = -1
        Me.lvSheet.vcCurrentListItemKey = ""
        Me.lvSheet.vcSelectedIndex = -1
        Me.lvSheet.View = System.Windows.Forms.View.Details
        Me.lvSheet.VScrollPosition = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "답안지"
        Me.ColumnHeader1.Width = 120
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "수험번호"
        Me.ColumnHeader2.Width = 90
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "이름"
        Me.ColumnHeader3.Width = 110
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "정답"
        Me.ColumnHeader4.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader4.Width = 70
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "오답"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ColumnHeader5.Width = 70
        '
        'frmCaldaTiaMark
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(528, 397)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlInfo)
        Me.Name = "frmCaldaTiaMark"
        Me.Text = "상시시험 채점"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.pnlInfo, 0)
        Me.Controls.SetChildIndex(Me.Panel1, 0)
        Me.pnlInfo.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents pnlInfo As System.Windows.Forms.Panel
    Friend WithEvents lblSheetCount As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblExampleTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend lvSheet As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
End Class
