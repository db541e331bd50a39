<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmRegular
    Inherits System.Windows.Forms.Form

    'Form은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegular))
        Me.btnOk = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnExit = New NControlLibrary3.VistaControls.VistaButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.rdoType2 = New System.Windows.Forms.RadioButton()
        Me.rdoType3 = New System.Windows.Forms.RadioButton()
        Me.rdoType1 = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtRegularName = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtRegularCode = New NControlLibrary3.VistaControls.VistaBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOk
        '
        Me.btnOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOk.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Type2
        Me.btnOk.Location = New System.Drawing.Point(192, 190)
        Me.btnOk.Name = "btnOk"
        Me.btnOk.SetImageXGap = 0
        Me.btnOk.SetImageYGap = 0
        Me.btnOk.SetXGap = 0
        Me.btnOk.SetYGap = 0
        Me.btnOk.Size = New System.Drawing.Size(88, 24)
        Me.btnOk.TabIndex = 13
        Me.btnOk.Text = "확인"
        Me.btnOk.UseVisualStyleBackColor = True
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Type2
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(288, 190)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.SetImageXGap = 0
        Me.btnExit.SetImageYGap = 0
        Me.btnExit.SetXGap = 0
        Me.btnExit.SetYGap = 0
        Me.btnExit.Size = New System.Drawing.Size(88, 24)
        Me.btnExit.TabIndex = 14
        Me.btnExit.Text = "창 닫기"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.WhiteSmoke
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.rdoType2)
        Me.Panel1.Controls.Add(Me.rdoType3)
        Me.Panel1.Controls.Add(Me.rdoType1)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Controls.Add(Me.txtRegularName)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.txtRegularCode)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(8, 6)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(368, 176)
        Me.Panel1.TabIndex = 12
        '
        'rdoType2
        '
        Me.rdoType2.BackColor = System.Drawing.Color.Transparent
        Me.rdoType2.ForeColor = System.Drawing.Color.Blue
        Me.rdoType2.Location = New System.Drawing.Point(240, 112)
        Me.rdoType2.Name = "rdoType2"
        Me.rdoType2.Size = New System.Drawing.Size(112, 24)
        Me.rdoType2.TabIndex = 17
        Me.rdoType2.Text = "경찰(경행경채)"
        Me.rdoType2.UseVisualStyleBackColor = False
        '
        'rdoType3
        '
        Me.rdoType3.BackColor = System.Drawing.Color.Transparent
        Me.rdoType3.ForeColor = System.Drawing.Color.Green
        Me.rdoType3.Location = New System.Drawing.Point(128, 137)
        Me.rdoType3.Name = "rdoType3"
        Me.rdoType3.Size = New System.Drawing.Size(64, 24)
        Me.rdoType3.TabIndex = 16
        Me.rdoType3.Text = "공무원"
        Me.rdoType3.UseVisualStyleBackColor = False
        '
        'rdoType1
        '
        Me.rdoType1.BackColor = System.Drawing.Color.Transparent
        Me.rdoType1.Checked = True
        Me.rdoType1.ForeColor = System.Drawing.Color.Blue
        Me.rdoType1.Location = New System.Drawing.Point(128, 112)
        Me.rdoType1.Name = "rdoType1"
        Me.rdoType1.Size = New System.Drawing.Size(112, 24)
        Me.rdoType1.TabIndex = 15
        Me.rdoType1.TabStop = True
        Me.rdoType1.Text = "경찰(일반공채)"
        Me.rdoType1.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Location = New System.Drawing.Point(16, 112)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(104, 23)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "구분:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRegularName
        '
        Me.txtRegularName.fnSetEnterToTabTF = False
        Me.txtRegularName.ForeColor = System.Drawing.Color.Black
        Me.txtRegularName.InputAutoComma = False
        Me.txtRegularName.InputDecimalPoint = False
        Me.txtRegularName.InputMinus = False
        Me.txtRegularName.InputNumber = False
        Me.txtRegularName.InputPlus = False
        Me.txtRegularName.InputRequire = False
        Me.txtRegularName.Location = New System.Drawing.Point(128, 48)
        Me.txtRegularName.MaxLength = 15
        Me.txtRegularName.Name = "txtRegularName"
        Me.txtRegularName.SetBackColorChange = True
        Me.txtRegularName.Size = New System.Drawing.Size(224, 21)
        Me.txtRegularName.TabIndex = 9
        Me.txtRegularName.TextDefault = ""
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Location = New System.Drawing.Point(16, 48)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 23)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "직렬:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'txtRegularCode
        '
        Me.txtRegularCode.fnSetEnterToTabTF = False
        Me.txtRegularCode.ForeColor = System.Drawing.Color.Black
        Me.txtRegularCode.ImeMode = System.Windows.Forms.ImeMode.Disable
        Me.txtRegularCode.InputAutoComma = False
        Me.txtRegularCode.InputDecimalPoint = False
        Me.txtRegularCode.InputMinus = False
        Me.txtRegularCode.InputNumber = True
        Me.txtRegularCode.InputPlus = False
        Me.txtRegularCode.InputRequire = False
        Me.txtRegularCode.Location = New System.Drawing.Point(128, 80)
        Me.txtRegularCode.MaxLength = 2
        Me.txtRegularCode.Name = "txtRegularCode"
        Me.txtRegularCode.SetBackColorChange = True
        Me.txtRegularCode.Size = New System.Drawing.Size(224, 21)
        Me.txtRegularCode.TabIndex = 10
        Me.txtRegularCode.TextDefault = ""
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(16, 80)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 23)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "코드:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label2.Location = New System.Drawing.Point(16, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(336, 23)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "직렬 명을 입력하여 주세요."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'frmRegular
        '
        Me.AcceptButton = Me.btnOk
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(384, 221)
        Me.Controls.Add(Me.btnOk)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRegular"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "직렬 등록"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents btnOk As NControlLibrary3.VistaControls.VistaButton
    Public btnExit As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents rdoType2 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoType3 As System.Windows.Forms.RadioButton
    Friend WithEvents rdoType1 As System.Windows.Forms.RadioButton
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend txtRegularName As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend txtRegularCode As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
