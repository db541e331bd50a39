<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTalnemexAccount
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
        Me.VistaPanel19 = New NControlLibrary3.VistaControls.NgPanel()
        Me.btnBanking = New NControlLibrary3.VistaControls.VistaButton()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lvBankList = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.VistaPanel19.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(282, 224)
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(378, 224)
        '
        'VistaPanel19
        '
        Me.VistaPanel19.Controls.Add(Me.btnBanking)
        Me.VistaPanel19.Controls.Add(Me.Label7)
        Me.VistaPanel19.Controls.Add(Me.lvBankList)
        Me.VistaPanel19.Location = New System.Drawing.Point(8, 8)
        Me.VistaPanel19.Name = "VistaPanel19"
        Me.VistaPanel19.Size = New System.Drawing.Size(456, 208)
        Me.VistaPanel19.Style3D = True
        Me.VistaPanel19.StyleNo = False
        Me.VistaPanel19.StyleNoOutLine = False
        Me.VistaPanel19.StyleToolBar = False
        Me.VistaPanel19.TabIndex = 28
        '
        'btnBanking
        '
        Me.btnBanking.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Orange
        Me.btnBanking.Location = New System.Drawing.Point(304, 176)
        Me.btnBanking.Name = "btnBanking"
        Me.btnBanking.SetImageXGap = 0
        Me.btnBanking.SetImageYGap = 0
        Me.btnBanking.SetXGap = 0
        Me.btnBanking.SetYGap = 0
        Me.btnBanking.Size = New System.Drawing.Size(144, 24)
        Me.btnBanking.TabIndex = 114
        Me.btnBanking.Text = "인터넷 뱅킹 바로가기"
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label7.Location = New System.Drawing.Point(16, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(432, 23)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "입금할 계좌를 선택하여 주세요."
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lvBankList
        '
        Me.lvBankList.AllowColumnReorder = True
        Me.lvBankList.AutoSizeColumn = False
        Me.lvBankList.AutoSort = True
        Me.lvBankList.AutoSortEndUpdate = True
        Me.lvBankList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lvBankList.fnSetColumnSizeSaveTF = True
        Me.lvBankList.FullRowSelect = True
        Me.lvBankList.GridLines = True
        Me.lvBankList.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvBankList.HideSelection = False
        Me.lvBankList.Location = New System.Drawing.Point(16, 48)
        Me.lvBankList.MultiSelect = False
        Me.lvBankList.Name = "lvBankList"
        Me.lvBankList.Size = New System.Drawing.Size(432, 120)
        Me.lvBankList.TabIndex = 2
        Me.lvBankList.UseCompatibleStateImageBehavior = False
        Me.lvBankList.vcCurrentIndex = -1
        Me.lvBankList.vcCurrentListItemKey = ""
        Me.lvBankList.vcSelectedIndex = -1
        Me.lvBankList.View = System.Windows.Forms.View.Details
        Me.lvBankList.VScrollPosition = 0
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "은행"
        Me.ColumnHeader1.Width = 130
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "계좌번호"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 195
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "예금주"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 100
        '
        'frmTalnemexAccount
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(472, 253)
        Me.Controls.Add(Me.VistaPanel19)
        Me.Name = "frmTalnemexAccount"
        Me.Text = "입금 계좌 안내"
        Me.Controls.SetChildIndex(Me.btnCancel, 0)
        Me.Controls.SetChildIndex(Me.btnOK, 0)
        Me.Controls.SetChildIndex(Me.VistaPanel19, 0)
        Me.VistaPanel19.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend VistaPanel19 As NControlLibrary3.VistaControls.NgPanel
    Friend WithEvents btnBanking As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents lvBankList As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader

End Class
