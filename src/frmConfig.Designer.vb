<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfig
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfig))
        Me.columnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.pnlRegular = New System.Windows.Forms.Panel()
        Me.btnRegularMod = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnRegularDel = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnRegularAdd = New NControlLibrary3.VistaControls.VistaButton()
        Me.lvRegular = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader10 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader11 = New System.Windows.Forms.ColumnHeader()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.Label3 = New System.Windows.Forms.Label()
        Me.pnlMemberGroup = New System.Windows.Forms.Panel()
        Me.btnMemberGroupMod = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnMemberGroupDel = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnMemberGroupAdd = New NControlLibrary3.VistaControls.VistaButton()
        Me.lvMemberGroup = New NControlLibrary3.VistaControls.VistaList()
        Me.label1 = New System.Windows.Forms.Label()
        Me.ColumnHeader9 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader8 = New System.Windows.Forms.ColumnHeader()
        Me.pnlAlwaysSubject = New System.Windows.Forms.Panel()
        Me.btnAlwaysSubjectMod = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnAlwaysSubjectDel = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnAlwaysSubjectAdd = New NControlLibrary3.VistaControls.VistaButton()
        Me.lvAlwaysSubject = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader6 = New System.Windows.Forms.ColumnHeader()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.btnExit = New NControlLibrary3.VistaControls.VistaButton()
        Me.lvConfig = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.imgConfigType = New System.Windows.Forms.ImageList(Me.components)
        Me.pnlRegularSubject = New System.Windows.Forms.Panel()
        Me.btnRegularSubjectMod = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnRegularSubjectDel = New NControlLibrary3.VistaControls.VistaButton()
        Me.btnRegularSubjectAdd = New NControlLibrary3.VistaControls.VistaButton()
        Me.lvRegularSubject = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.pnlRegular.SuspendLayout()
        Me.pnlMemberGroup.SuspendLayout()
        Me.pnlAlwaysSubject.SuspendLayout()
        Me.pnlRegularSubject.SuspendLayout()
        Me.SuspendLayout()
        '
        'columnHeader3
        '
        Me.columnHeader3.Text = "그룹"
        Me.columnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.columnHeader3.Width = 250
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label4.Location = New System.Drawing.Point(8, 8)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(512, 23)
        Me.Label4.TabIndex = 33
        Me.Label4.Text = "정시시험_과목"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlRegular
        '
        Me.pnlRegular.BackColor = System.Drawing.Color.White
        Me.pnlRegular.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRegular.Controls.Add(Me.btnRegularMod)
        Me.pnlRegular.Controls.Add(Me.btnRegularDel)
        Me.pnlRegular.Controls.Add(Me.btnRegularAdd)
        Me.pnlRegular.Controls.Add(Me.lvRegular)
        Me.pnlRegular.Controls.Add(Me.Label3)
        Me.pnlRegular.Location = New System.Drawing.Point(168, 8)
        Me.pnlRegular.Name = "pnlRegular"
        Me.pnlRegular.Size = New System.Drawing.Size(528, 352)
        Me.pnlRegular.TabIndex = 78
        '
        'btnRegularMod
        '
        Me.btnRegularMod.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnRegularMod.Location = New System.Drawing.Point(336, 320)
        Me.btnRegularMod.Name = "btnRegularMod"
        Me.btnRegularMod.SetImageXGap = 0
        Me.btnRegularMod.SetImageYGap = 0
        Me.btnRegularMod.SetXGap = 0
        Me.btnRegularMod.SetYGap = 0
        Me.btnRegularMod.Size = New System.Drawing.Size(88, 24)
        Me.btnRegularMod.TabIndex = 45
        Me.btnRegularMod.Text = "수정"
        '
        'btnRegularDel
        '
        Me.btnRegularDel.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnRegularDel.Location = New System.Drawing.Point(432, 320)
        Me.btnRegularDel.Name = "btnRegularDel"
        Me.btnRegularDel.SetImageXGap = 0
        Me.btnRegularDel.SetImageYGap = 0
        Me.btnRegularDel.SetXGap = 0
        Me.btnRegularDel.SetYGap = 0
        Me.btnRegularDel.Size = New System.Drawing.Size(88, 24)
        Me.btnRegularDel.TabIndex = 44
        Me.btnRegularDel.Text = "삭제"
        '
        'btnRegularAdd
        '
        Me.btnRegularAdd.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnRegularAdd.Location = New System.Drawing.Point(240, 320)
        Me.btnRegularAdd.Name = "btnRegularAdd"
        Me.btnRegularAdd.SetImageXGap = 0
        Me.btnRegularAdd.SetImageYGap = 0
        Me.btnRegularAdd.SetXGap = 0
        Me.btnRegularAdd.SetYGap = 0
        Me.btnRegularAdd.Size = New System.Drawing.Size(88, 24)
        Me.btnRegularAdd.TabIndex = 43
        Me.btnRegularAdd.Text = "등록"
        '
        'lvRegular
        '
        Me.lvRegular.AllowColumnReorder = True
        Me.lvRegular.AutoSizeColumn = False
        Me.lvRegular.AutoSort = True
        Me.lvRegular.AutoSortEndUpdate = True
        Me.lvRegular.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader5, Me.ColumnHeader10, Me.ColumnHeader11})
        Me.lvRegular.fnSetColumnSizeSaveTF = True
        Me.lvRegular.FullRowSelect = True
        Me.lvRegular.GridLines = True
        Me.lvRegular.HideSelection = False
        Me.lvRegular.Location = New System.Drawing.Point(8, 40)
        Me.lvRegular.MultiSelect = False
        Me.lvRegular.Name = "lvRegular"
        Me.lvRegular.Size = New System.Drawing.Size(512, 272)
        Me.lvRegular.SmallImageList = Me.imgIcon
        Me.lvRegular.TabIndex = 42
        Me.lvRegular.UseCompatibleStateImageBehavior = False
        Me.lvRegular.vcCurrentIndex = -1
        Me.lvRegular.vcCurrentListItemKey = ""
        Me.lvRegular.vcSelectedIndex = -1
        Me.lvRegular.View = System.Windows.Forms.View.Details
        Me.lvRegular.VScrollPosition = 0
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "직렬"
        Me.ColumnHeader5.Width = 250
        '
        'ColumnHeader10
        '
        Me.ColumnHeader10.Text = "코드"
        Me.ColumnHeader10.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'ColumnHeader11
        '
        Me.ColumnHeader11.Text = "구분"
        Me.ColumnHeader11.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader11.Width = 120
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "note1.gif")
        Me.imgIcon.Images.SetKeyName(1, "sms_disable.gif")
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label3.Location = New System.Drawing.Point(8, 8)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(512, 23)
        Me.Label3.TabIndex = 33
        Me.Label3.Text = "정시시험_직렬"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlMemberGroup
        '
        Me.pnlMemberGroup.BackColor = System.Drawing.Color.White
        Me.pnlMemberGroup.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlMemberGroup.Controls.Add(Me.btnMemberGroupMod)
        Me.pnlMemberGroup.Controls.Add(Me.btnMemberGroupDel)
        Me.pnlMemberGroup.Controls.Add(Me.btnMemberGroupAdd)
        Me.pnlMemberGroup.Controls.Add(Me.lvMemberGroup)
        Me.pnlMemberGroup.Controls.Add(Me.label1)
        Me.pnlMemberGroup.Location = New System.Drawing.Point(168, 8)
        Me.pnlMemberGroup.Name = "pnlMemberGroup"
        Me.pnlMemberGroup.Size = New System.Drawing.Size(528, 352)
        Me.pnlMemberGroup.TabIndex = 79
        '
        'btnMemberGroupMod
        '
        Me.btnMemberGroupMod.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnMemberGroupMod.Location = New System.Drawing.Point(336, 320)
        Me.btnMemberGroupMod.Name = "btnMemberGroupMod"
        Me.btnMemberGroupMod.SetImageXGap = 0
        Me.btnMemberGroupMod.SetImageYGap = 0
        Me.btnMemberGroupMod.SetXGap = 0
        Me.btnMemberGroupMod.SetYGap = 0
        Me.btnMemberGroupMod.Size = New System.Drawing.Size(88, 24)
        Me.btnMemberGroupMod.TabIndex = 48
        Me.btnMemberGroupMod.Text = "수정"
        '
        'btnMemberGroupDel
        '
        Me.btnMemberGroupDel.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnMemberGroupDel.Location = New System.Drawing.Point(432, 320)
        Me.btnMemberGroupDel.Name = "btnMemberGroupDel"
        Me.btnMemberGroupDel.SetImageXGap = 0
        Me.btnMemberGroupDel.SetImageYGap = 0
        Me.btnMemberGroupDel.SetXGap = 0
        Me.btnMemberGroupDel.SetYGap = 0
        Me.btnMemberGroupDel.Size = New System.Drawing.Size(88, 24)
        Me.btnMemberGroupDel.TabIndex = 47
        Me.btnMemberGroupDel.Text = "삭제"
        '
        'btnMemberGroupAdd
        '
        Me.btnMemberGroupAdd.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnMemberGroupAdd.Location = New System.Drawing.Point(240, 320)
        Me.btnMemberGroupAdd.Name = "btnMemberGroupAdd"
        Me.btnMemberGroupAdd.SetImageXGap = 0
        Me.btnMemberGroupAdd.SetImageYGap = 0
        Me.btnMemberGroupAdd.SetXGap = 0
        Me.btnMemberGroupAdd.SetYGap = 0
        Me.btnMemberGroupAdd.Size = New System.Drawing.Size(88, 24)
        Me.btnMemberGroupAdd.TabIndex = 46
        Me.btnMemberGroupAdd.Text = "등록"
        '
        'lvMemberGroup
        '
        Me.lvMemberGroup.AllowColumnReorder = True
        Me.lvMemberGroup.AutoSizeColumn = False
        Me.lvMemberGroup.AutoSort = True
        Me.lvMemberGroup.AutoSortEndUpdate = True
        Me.lvMemberGroup.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.columnHeader3})
        Me.lvMemberGroup.fnSetColumnSizeSaveTF = True
        Me.lvMemberGroup.FullRowSelect = True
        Me.lvMemberGroup.GridLines = True
        Me.lvMemberGroup.HideSelection = False
        Me.lvMemberGroup.Location = New System.Drawing.Point(8, 40)
        Me.lvMemberGroup.MultiSelect = False
        Me.lvMemberGroup.Name = "lvMemberGroup"
        Me.lvMemberGroup.Size = New System.Drawing.Size(512, 272)
        Me.lvMemberGroup.SmallImageList = Me.imgIcon
        Me.lvMemberGroup.TabIndex = 42
        Me.lvMemberGroup.UseCompatibleStateImageBehavior = False
        Me.lvMemberGroup.vcCurrentIndex = -1
        Me.lvMemberGroup.vcCurrentListItemKey = ""
        Me.lvMemberGroup.vcSelectedIndex = -1
        Me.lvMemberGroup.View = System.Windows.Forms.View.Details
        Me.lvMemberGroup.VScrollPosition = 0
        '
        'label1
        '
        Me.label1.BackColor = System.Drawing.Color.Transparent
        Me.label1.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.label1.Location = New System.Drawing.Point(8, 8)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(512, 23)
        Me.label1.TabIndex = 33
        Me.label1.Text = "원생그룹"
        Me.label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ColumnHeader9
        '
        Me.ColumnHeader9.Text = "구분"
        Me.ColumnHeader9.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader9.Width = 120
        '
        'ColumnHeader8
        '
        Me.ColumnHeader8.Text = "코드"
        Me.ColumnHeader8.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'pnlAlwaysSubject
        '
        Me.pnlAlwaysSubject.BackColor = System.Drawing.Color.White
        Me.pnlAlwaysSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlAlwaysSubject.Controls.Add(Me.btnAlwaysSubjectMod)
        Me.pnlAlwaysSubject.Controls.Add(Me.btnAlwaysSubjectDel)
        Me.pnlAlwaysSubject.Controls.Add(Me.btnAlwaysSubjectAdd)
        Me.pnlAlwaysSubject.Controls.Add(Me.lvAlwaysSubject)
        Me.pnlAlwaysSubject.Controls.Add(Me.Label49)
        Me.pnlAlwaysSubject.Location = New System.Drawing.Point(168, 8)
        Me.pnlAlwaysSubject.Name = "pnlAlwaysSubject"
        Me.pnlAlwaysSubject.Size = New System.Drawing.Size(528, 352)
        Me.pnlAlwaysSubject.TabIndex = 75
        '
        'btnAlwaysSubjectMod
        '
        Me.btnAlwaysSubjectMod.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnAlwaysSubjectMod.Location = New System.Drawing.Point(336, 320)
        Me.btnAlwaysSubjectMod.Name = "btnAlwaysSubjectMod"
        Me.btnAlwaysSubjectMod.SetImageXGap = 0
        Me.btnAlwaysSubjectMod.SetImageYGap = 0
        Me.btnAlwaysSubjectMod.SetXGap = 0
        Me.btnAlwaysSubjectMod.SetYGap = 0
        Me.btnAlwaysSubjectMod.Size = New System.Drawing.Size(88, 24)
        Me.btnAlwaysSubjectMod.TabIndex = 48
        Me.btnAlwaysSubjectMod.Text = "수정"
        '
        'btnAlwaysSubjectDel
        '
        Me.btnAlwaysSubjectDel.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnAlwaysSubjectDel.Location = New System.Drawing.Point(432, 320)
        Me.btnAlwaysSubjectDel.Name = "btnAlwaysSubjectDel"
        Me.btnAlwaysSubjectDel.SetImageXGap = 0
        Me.btnAlwaysSubjectDel.SetImageYGap = 0
        Me.btnAlwaysSubjectDel.SetXGap = 0
        Me.btnAlwaysSubjectDel.SetYGap = 0
        Me.btnAlwaysSubjectDel.Size = New System.Drawing.Size(88, 24)
        Me.btnAlwaysSubjectDel.TabIndex = 47
        Me.btnAlwaysSubjectDel.Text = "삭제"
        '
        'btnAlwaysSubjectAdd
        '
        Me.btnAlwaysSubjectAdd.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnAlwaysSubjectAdd.Location = New System.Drawing.Point(240, 320)
        Me.btnAlwaysSubjectAdd.Name = "btnAlwaysSubjectAdd"
        Me.btnAlwaysSubjectAdd.SetImageXGap = 0
        Me.btnAlwaysSubjectAdd.SetImageYGap = 0
        Me.btnAlwaysSubjectAdd.SetXGap = 0
        Me.btnAlwaysSubjectAdd.SetYGap = 0
        Me.btnAlwaysSubjectAdd.Size = New System.Drawing.Size(88, 24)
        Me.btnAlwaysSubjectAdd.TabIndex = 46
        Me.btnAlwaysSubjectAdd.Text = "등록"
        '
        'lvAlwaysSubject
        '
        Me.lvAlwaysSubject.AllowColumnReorder = True
        Me.lvAlwaysSubject.AutoSizeColumn = False
        Me.lvAlwaysSubject.AutoSort = True
        Me.lvAlwaysSubject.AutoSortEndUpdate = True
        Me.lvAlwaysSubject.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader6})
        Me.lvAlwaysSubject.fnSetColumnSizeSaveTF = True
        Me.lvAlwaysSubject.FullRowSelect = True
        Me.lvAlwaysSubject.GridLines = True
        Me.lvAlwaysSubject.HideSelection = False
        Me.lvAlwaysSubject.Location = New System.Drawing.Point(8, 40)
        Me.lvAlwaysSubject.MultiSelect = False
        Me.lvAlwaysSubject.Name = "lvAlwaysSubject"
        Me.lvAlwaysSubject.Size = New System.Drawing.Size(512, 272)
        Me.lvAlwaysSubject.SmallImageList = Me.imgIcon
        Me.lvAlwaysSubject.TabIndex = 42
        Me.lvAlwaysSubject.UseCompatibleStateImageBehavior = False
        Me.lvAlwaysSubject.vcCurrentIndex = -1
        Me.lvAlwaysSubject.vcCurrentListItemKey = ""
        Me.lvAlwaysSubject.vcSelectedIndex = -1
        Me.lvAlwaysSubject.View = System.Windows.Forms.View.Details
        Me.lvAlwaysSubject.VScrollPosition = 0
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "과목"
        Me.ColumnHeader6.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader6.Width = 250
        '
        'Label49
        '
        Me.Label49.BackColor = System.Drawing.Color.Transparent
        Me.Label49.Font = New System.Drawing.Font("굴림", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.Label49.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label49.Location = New System.Drawing.Point(8, 8)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(512, 23)
        Me.Label49.TabIndex = 33
        Me.Label49.Text = "상시시험_과목"
        Me.Label49.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'btnExit
        '
        Me.btnExit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExit.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.PartColor
        Me.btnExit.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnExit.Location = New System.Drawing.Point(608, 366)
        Me.btnExit.Name = "btnExit"
        Me.btnExit.SetImageXGap = 0
        Me.btnExit.SetImageYGap = 0
        Me.btnExit.SetXGap = 0
        Me.btnExit.SetYGap = 0
        Me.btnExit.Size = New System.Drawing.Size(88, 24)
        Me.btnExit.TabIndex = 74
        Me.btnExit.Text = "창 닫기"
        Me.btnExit.UseVisualStyleBackColor = True
        '
        'lvConfig
        '
        Me.lvConfig.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1})
        Me.lvConfig.FullRowSelect = True
        Me.lvConfig.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.lvConfig.HideSelection = False
        Me.lvConfig.Location = New System.Drawing.Point(8, 8)
        Me.lvConfig.MultiSelect = False
        Me.lvConfig.Name = "lvConfig"
        Me.lvConfig.Size = New System.Drawing.Size(152, 352)
        Me.lvConfig.SmallImageList = Me.imgConfigType
        Me.lvConfig.TabIndex = 76
        Me.lvConfig.UseCompatibleStateImageBehavior = False
        Me.lvConfig.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "설정"
        Me.ColumnHeader1.Width = 124
        '
        'imgConfigType
        '
        Me.imgConfigType.ImageStream = CType(resources.GetObject("imgConfigType.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgConfigType.TransparentColor = System.Drawing.Color.Transparent
        Me.imgConfigType.Images.SetKeyName(0, "i_defaultitem.gif")
        Me.imgConfigType.Images.SetKeyName(1, "i_defaultitem2.gif")
        Me.imgConfigType.Images.SetKeyName(2, "i_defaultitem3.gif")
        Me.imgConfigType.Images.SetKeyName(3, "i_defaultitem4.gif")
        '
        'pnlRegularSubject
        '
        Me.pnlRegularSubject.BackColor = System.Drawing.Color.White
        Me.pnlRegularSubject.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlRegularSubject.Controls.Add(Me.btnRegularSubjectMod)
        Me.pnlRegularSubject.Controls.Add(Me.btnRegularSubjectDel)
        Me.pnlRegularSubject.Controls.Add(Me.btnRegularSubjectAdd)
        Me.pnlRegularSubject.Controls.Add(Me.lvRegularSubject)
        Me.pnlRegularSubject.Controls.Add(Me.Label4)
        Me.pnlRegularSubject.Location = New System.Drawing.Point(168, 8)
        Me.pnlRegularSubject.Name = "pnlRegularSubject"
        Me.pnlRegularSubject.Size = New System.Drawing.Size(528, 352)
        Me.pnlRegularSubject.TabIndex = 77
        '
        'btnRegularSubjectMod
        '
        Me.btnRegularSubjectMod.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnRegularSubjectMod.Location = New System.Drawing.Point(336, 320)
        Me.btnRegularSubjectMod.Name = "btnRegularSubjectMod"
        Me.btnRegularSubjectMod.SetImageXGap = 0
        Me.btnRegularSubjectMod.SetImageYGap = 0
        Me.btnRegularSubjectMod.SetXGap = 0
        Me.btnRegularSubjectMod.SetYGap = 0
        Me.btnRegularSubjectMod.Size = New System.Drawing.Size(88, 24)
        Me.btnRegularSubjectMod.TabIndex = 48
        Me.btnRegularSubjectMod.Text = "수정"
        '
        'btnRegularSubjectDel
        '
        Me.btnRegularSubjectDel.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnRegularSubjectDel.Location = New System.Drawing.Point(432, 320)
        Me.btnRegularSubjectDel.Name = "btnRegularSubjectDel"
        Me.btnRegularSubjectDel.SetImageXGap = 0
        Me.btnRegularSubjectDel.SetImageYGap = 0
        Me.btnRegularSubjectDel.SetXGap = 0
        Me.btnRegularSubjectDel.SetYGap = 0
        Me.btnRegularSubjectDel.Size = New System.Drawing.Size(88, 24)
        Me.btnRegularSubjectDel.TabIndex = 47
        Me.btnRegularSubjectDel.Text = "삭제"
        '
        'btnRegularSubjectAdd
        '
        Me.btnRegularSubjectAdd.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.Custom
        Me.btnRegularSubjectAdd.Location = New System.Drawing.Point(240, 320)
        Me.btnRegularSubjectAdd.Name = "btnRegularSubjectAdd"
        Me.btnRegularSubjectAdd.SetImageXGap = 0
        Me.btnRegularSubjectAdd.SetImageYGap = 0
        Me.btnRegularSubjectAdd.SetXGap = 0
        Me.btnRegularSubjectAdd.SetYGap = 0
        Me.btnRegularSubjectAdd.Size = New System.Drawing.Size(88, 24)
        Me.btnRegularSubjectAdd.TabIndex = 46
        Me.btnRegularSubjectAdd.Text = "등록"
        '
        'lvRegularSubject
        '
        Me.lvRegularSubject.AllowColumnReorder = True
        Me.lvRegularSubject.AutoSizeColumn = False
        Me.lvRegularSubject.AutoSort = True
        Me.lvRegularSubject.AutoSortEndUpdate = True
        Me.lvRegularSubject.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader2, Me.ColumnHeader8, Me.ColumnHeader9})
        Me.lvRegularSubject.fnSetColumnSizeSaveTF = True
        Me.lvRegularSubject.FullRowSelect = True
        Me.lvRegularSubject.GridLines = True
        Me.lvRegularSubject.HideSelection = False
        Me.lvRegularSubject.Location = New System.Drawing.Point(8, 40)
        Me.lvRegularSubject.MultiSelect = False
        Me.lvRegularSubject.Name = "lvRegularSubject"
        Me.lvRegularSubject.Size = New System.Drawing.Size(512, 272)
        Me.lvRegularSubject.SmallImageList = Me.imgIcon
        Me.lvRegularSubject.TabIndex = 42
        Me.lvRegularSubject.UseCompatibleStateImageBehavior = False
        Me.lvRegularSubject.vcCurrentIndex = -1
        Me.lvRegularSubject.vcCurrentListItemKey = ""
        Me.lvRegularSubject.vcSelectedIndex = -1
        Me.lvRegularSubject.View = System.Windows.Forms.View.Details
        Me.lvRegularSubject.VScrollPosition = 0
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "과목"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 250
        '
        'frmConfig
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnExit
        Me.ClientSize = New System.Drawing.Size(704, 397)
        Me.Controls.Add(Me.pnlRegular)
        Me.Controls.Add(Me.pnlMemberGroup)
        Me.Controls.Add(Me.pnlAlwaysSubject)
        Me.Controls.Add(Me.btnExit)
        Me.Controls.Add(Me.lvConfig)
        Me.Controls.Add(Me.pnlRegularSubject)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmConfig"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "환경설정"
        Me.pnlRegular.ResumeLayout(False)
        Me.pnlMemberGroup.ResumeLayout(False)
        Me.pnlAlwaysSubject.ResumeLayout(False)
        Me.pnlRegularSubject.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents columnHeader3 As ColumnHeader
    Friend WithEvents Label4 As Label
    Friend WithEvents pnlRegular As Panel
    Friend WithEvents btnRegularMod As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnRegularDel As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnRegularAdd As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents lvRegular As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader10 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader11 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlMemberGroup As System.Windows.Forms.Panel
    Friend WithEvents btnMemberGroupMod As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnMemberGroupDel As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnMemberGroupAdd As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents lvMemberGroup As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents ColumnHeader9 As ColumnHeader
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents pnlAlwaysSubject As Panel
    Friend WithEvents btnAlwaysSubjectMod As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnAlwaysSubjectDel As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnAlwaysSubjectAdd As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents lvAlwaysSubject As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader6 As ColumnHeader
    Friend WithEvents Label49 As Label
    Public btnExit As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents lvConfig As ListView
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents imgConfigType As ImageList
    Friend WithEvents pnlRegularSubject As Panel
    Friend WithEvents btnRegularSubjectMod As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnRegularSubjectDel As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents btnRegularSubjectAdd As NControlLibrary3.VistaControls.VistaButton
    Friend WithEvents lvRegularSubject As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader2 As ColumnHeader
End Class
