<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMemberInfo
    Inherits OMR_PRO._00frmChildForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMemberInfo))
        Me.tpCaldaTia = New System.Windows.Forms.TabPage()
        Me.dtpAlwaysRegDate = New NControlLibrary3.NControlDateTermPicker()
        Me.lvCaldaTia = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.tpRegularExample = New System.Windows.Forms.TabPage()
        Me.dtpRegularRegDate = New NControlLibrary3.NControlDateTermPicker()
        Me.lvRegularExample = New NControlLibrary3.VistaControls.VistaList()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnExampleReport = New NControlLibrary3.VistaControls.VistaButton()
        Me.tcExampleList = New System.Windows.Forms.TabControl()
        Me.panel3 = New System.Windows.Forms.Panel()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.btnSearch = New NControlLibrary3.NControlMiniButton()
        Me.txtSearchName = New NControlLibrary3.VistaControls.VistaBox()
        Me.Splitter2 = New System.Windows.Forms.Splitter()
        Me.pnlSearchOpt = New NControlLibrary3.VistaControls.NgPanel()
        Me.panel4 = New System.Windows.Forms.Panel()
        Me.lvMember = New NControlLibrary3.VistaControls.VistaList()
        Me.chClassNum = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.chMemberName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.imgEmoticon = New System.Windows.Forms.ImageList(Me.components)
        Me.splitter3 = New System.Windows.Forms.Splitter()
        Me.tvMemberGroup = New OMR_PRO.ucMemberGroup()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.btnRefresh = New OMR_PRO.ucMiniButton()
        Me.btnMemberAdd = New OMR_PRO.ucMiniButton()
        Me.btnMemberMod = New OMR_PRO.ucMiniButton()
        Me.btnMemberDel = New OMR_PRO.ucMiniButton()
        Me.btnClose = New OMR_PRO.ucMiniButton()
        Me.pnlMenuOutLine.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.tpCaldaTia.SuspendLayout()
        Me.tpRegularExample.SuspendLayout()
        Me.tcExampleList.SuspendLayout()
        Me.panel3.SuspendLayout()
        Me.pnlSearchOpt.SuspendLayout()
        Me.panel4.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnMemberDel)
        Me.Panel1.Controls.Add(Me.btnMemberMod)
        Me.Panel1.Controls.Add(Me.btnMemberAdd)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        '
        'tpCaldaTia
        '
        Me.tpCaldaTia.Controls.Add(Me.dtpAlwaysRegDate)
        Me.tpCaldaTia.Controls.Add(Me.lvCaldaTia)
        Me.tpCaldaTia.Location = New System.Drawing.Point(4, 22)
        Me.tpCaldaTia.Name = "tpCaldaTia"
        Me.tpCaldaTia.Padding = New System.Windows.Forms.Padding(3)
        Me.tpCaldaTia.Size = New System.Drawing.Size(744, 438)
        Me.tpCaldaTia.TabIndex = 0
        Me.tpCaldaTia.Text = "상시시험"
        Me.tpCaldaTia.UseVisualStyleBackColor = True
        '
        'dtpAlwaysRegDate
        '
        Me.dtpAlwaysRegDate.BackColor = System.Drawing.Color.Transparent
        Me.dtpAlwaysRegDate.fnSetCustomFormat = "yyyy년 MM월"
        Me.dtpAlwaysRegDate.fnSetCustomFormatUseTF = False
        Me.dtpAlwaysRegDate.fnSetEnterToTabTF = False
        Me.dtpAlwaysRegDate.Location = New System.Drawing.Point(3, 8)
        Me.dtpAlwaysRegDate.Name = "dtpAlwaysRegDate"
        Me.dtpAlwaysRegDate.SetCalendarEnentEnabled = True
        Me.dtpAlwaysRegDate.SetMaxTerm = 12
        Me.dtpAlwaysRegDate.SetPreNextTerm = NControlLibrary3.NControlDateTermPicker.PreNextTermDiv.OneYear
        Me.dtpAlwaysRegDate.SetViewDefaultTerm = False
        Me.dtpAlwaysRegDate.SetViewTermEnabled = False
        Me.dtpAlwaysRegDate.Size = New System.Drawing.Size(252, 21)
        Me.dtpAlwaysRegDate.TabIndex = 38
        '
        'lvCaldaTia
        '
        Me.lvCaldaTia.AllowColumnReorder = True
        Me.lvCaldaTia.AutoSizeColumn = False
        Me.lvCaldaTia.AutoSort = True
        Me.lvCaldaTia.AutoSortEndUpdate = True
        Me.lvCaldaTia.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lvCaldaTia.fnSetColumnSizeSaveTF = True
        Me.lvCaldaTia.FullRowSelect = True
        Me.lvCaldaTia.GridLines = True
        Me.lvCaldaTia.HideSelection = False
        Me.lvCaldaTia.Location = New System.Drawing.Point(3, 40)
        Me.lvCaldaTia.MultiSelect = False
        Me.lvCaldaTia.Name = "lvCaldaTia"
        Me.lvCaldaTia.Size = New System.Drawing.Size(738, 395)
        Me.lvCaldaTia.SmallImageList = Me.imgIcon
        Me.lvCaldaTia.TabIndex = 37
        Me.lvCaldaTia.TabStop = False
        Me.lvCaldaTia.UseCompatibleStateImageBehavior = False
        Me.lvCaldaTia.vcCurrentIndex = -1
        Me.lvCaldaTia.vcCurrentListItemKey = ""
        Me.lvCaldaTia.vcSelectedIndex = -1
        Me.lvCaldaTia.View = System.Windows.Forms.View.Details
        Me.lvCaldaTia.VScrollPosition = 0
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "시험명"
        Me.ColumnHeader4.Width = 380
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "일자"
        Me.ColumnHeader5.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader5.Width = 100
        '
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "note1.gif")
        Me.imgIcon.Images.SetKeyName(1, "sms_disable.gif")
        '
        'tpRegularExample
        '
        Me.tpRegularExample.Controls.Add(Me.dtpRegularRegDate)
        Me.tpRegularExample.Controls.Add(Me.lvRegularExample)
        Me.tpRegularExample.Location = New System.Drawing.Point(4, 22)
        Me.tpRegularExample.Name = "tpRegularExample"
        Me.tpRegularExample.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRegularExample.Size = New System.Drawing.Size(744, 438)
        Me.tpRegularExample.TabIndex = 1
        Me.tpRegularExample.Text = "정시시험"
        Me.tpRegularExample.UseVisualStyleBackColor = True
        '
        'dtpRegularRegDate
        '
        Me.dtpRegularRegDate.BackColor = System.Drawing.Color.Transparent
        Me.dtpRegularRegDate.fnSetCustomFormat = "yyyy년 MM월"
        Me.dtpRegularRegDate.fnSetCustomFormatUseTF = False
        Me.dtpRegularRegDate.fnSetEnterToTabTF = False
        Me.dtpRegularRegDate.Location = New System.Drawing.Point(3, 8)
        Me.dtpRegularRegDate.Name = "dtpRegularRegDate"
        Me.dtpRegularRegDate.SetCalendarEnentEnabled = True
        Me.dtpRegularRegDate.SetMaxTerm = 12
        Me.dtpRegularRegDate.SetPreNextTerm = NControlLibrary3.NControlDateTermPicker.PreNextTermDiv.OneYear
        Me.dtpRegularRegDate.SetViewDefaultTerm = False
        Me.dtpRegularRegDate.SetViewTermEnabled = False
        Me.dtpRegularRegDate.Size = New System.Drawing.Size(252, 21)
        Me.dtpRegularRegDate.TabIndex = 39
        '
        'lvRegularExample
        '
        Me.lvRegularExample.AllowColumnReorder = True
        Me.lvRegularExample.AutoSizeColumn = False
        Me.lvRegularExample.AutoSort = True
        Me.lvRegularExample.AutoSortEndUpdate = True
        Me.lvRegularExample.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader1, Me.ColumnHeader2})
        Me.lvRegularExample.fnSetColumnSizeSaveTF = True
        Me.lvRegularExample.FullRowSelect = True
        Me.lvRegularExample.GridLines = True
        Me.lvRegularExample.HideSelection = False
        Me.lvRegularExample.Location = New System.Drawing.Point(3, 40)
        Me.lvRegularExample.MultiSelect = False
        Me.lvRegularExample.Name = "lvRegularExample"
        Me.lvRegularExample.Size = New System.Drawing.Size(738, 395)
        Me.lvRegularExample.SmallImageList = Me.imgIcon
        Me.lvRegularExample.TabIndex = 38
        Me.lvRegularExample.TabStop = False
        Me.lvRegularExample.UseCompatibleStateImageBehavior = False
        Me.lvRegularExample.vcCurrentIndex = -1
        Me.lvRegularExample.vcCurrentListItemKey = ""
        Me.lvRegularExample.vcSelectedIndex = -1
        Me.lvRegularExample.View = System.Windows.Forms.View.Details
        Me.lvRegularExample.VScrollPosition = 0
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "구분"
        Me.ColumnHeader3.Width = 120
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "시험명"
        Me.ColumnHeader1.Width = 380
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "일자"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 100
        '
        'btnExampleReport
        '
        Me.btnExampleReport.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExampleReport.ButtonColorType = NControlLibrary3.VistaControls.VistaButton.ColorType.ccPinkButton
        Me.btnExampleReport.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.btnExampleReport.Location = New System.Drawing.Point(662, 478)
        Me.btnExampleReport.Name = "btnExampleReport"
        Me.btnExampleReport.SetImageXGap = 0
        Me.btnExampleReport.SetImageYGap = 0
        Me.btnExampleReport.SetXGap = 0
        Me.btnExampleReport.SetYGap = 0
        Me.btnExampleReport.Size = New System.Drawing.Size(88, 24)
        Me.btnExampleReport.TabIndex = 39
        Me.btnExampleReport.Text = "리포트 출력"
        Me.btnExampleReport.UseVisualStyleBackColor = True
        '
        'tcExampleList
        '
        Me.tcExampleList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.tcExampleList.Controls.Add(Me.tpCaldaTia)
        Me.tcExampleList.Controls.Add(Me.tpRegularExample)
        Me.tcExampleList.Location = New System.Drawing.Point(0, 8)
        Me.tcExampleList.Name = "tcExampleList"
        Me.tcExampleList.SelectedIndex = 0
        Me.tcExampleList.Size = New System.Drawing.Size(752, 464)
        Me.tcExampleList.TabIndex = 0
        '
        'panel3
        '
        Me.panel3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel3.Controls.Add(Me.btnExampleReport)
        Me.panel3.Controls.Add(Me.tcExampleList)
        Me.panel3.Location = New System.Drawing.Point(232, 30)
        Me.panel3.Name = "panel3"
        Me.panel3.Padding = New System.Windows.Forms.Padding(0, 8, 8, 0)
        Me.panel3.Size = New System.Drawing.Size(760, 513)
        Me.panel3.TabIndex = 16
        '
        'Splitter1
        '
        Me.Splitter1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Splitter1.Location = New System.Drawing.Point(224, 30)
        Me.Splitter1.MinExtra = 760
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(8, 513)
        Me.Splitter1.TabIndex = 15
        Me.Splitter1.TabStop = False
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.ButtonEnabled = True
        Me.btnSearch.ButtonType = 0
        Me.btnSearch.ButtonType2 = NControlLibrary3.NControlMiniButton.ButonTypeText.fnSearch
        Me.btnSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch.Location = New System.Drawing.Point(167, 16)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(40, 21)
        Me.btnSearch.TabIndex = 4
        '
        'txtSearchName
        '
        Me.txtSearchName.fnSetEnterToTabTF = False
        Me.txtSearchName.ForeColor = System.Drawing.Color.Black
        Me.txtSearchName.InputAutoComma = False
        Me.txtSearchName.InputDecimalPoint = False
        Me.txtSearchName.InputMinus = False
        Me.txtSearchName.InputNumber = False
        Me.txtSearchName.InputPlus = False
        Me.txtSearchName.InputRequire = False
        Me.txtSearchName.Location = New System.Drawing.Point(16, 16)
        Me.txtSearchName.MaxLength = 40
        Me.txtSearchName.Name = "txtSearchName"
        Me.txtSearchName.SetBackColorChange = True
        Me.txtSearchName.Size = New System.Drawing.Size(152, 21)
        Me.txtSearchName.TabIndex = 0
        Me.txtSearchName.TextDefault = ""
        '
        'Splitter2
        '
        Me.Splitter2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Splitter2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Splitter2.Location = New System.Drawing.Point(0, 56)
        Me.Splitter2.Name = "Splitter2"
        Me.Splitter2.Size = New System.Drawing.Size(216, 8)
        Me.Splitter2.TabIndex = 14
        Me.Splitter2.TabStop = False
        '
        'pnlSearchOpt
        '
        Me.pnlSearchOpt.Controls.Add(Me.txtSearchName)
        Me.pnlSearchOpt.Controls.Add(Me.btnSearch)
        Me.pnlSearchOpt.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSearchOpt.Location = New System.Drawing.Point(0, 0)
        Me.pnlSearchOpt.Name = "pnlSearchOpt"
        Me.pnlSearchOpt.Size = New System.Drawing.Size(216, 56)
        Me.pnlSearchOpt.Style3D = True
        Me.pnlSearchOpt.StyleNo = False
        Me.pnlSearchOpt.StyleNoOutLine = False
        Me.pnlSearchOpt.StyleToolBar = False
        Me.pnlSearchOpt.TabIndex = 13
        '
        'panel4
        '
        Me.panel4.Controls.Add(Me.lvMember)
        Me.panel4.Controls.Add(Me.splitter3)
        Me.panel4.Controls.Add(Me.tvMemberGroup)
        Me.panel4.Controls.Add(Me.Splitter2)
        Me.panel4.Controls.Add(Me.pnlSearchOpt)
        Me.panel4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.panel4.Location = New System.Drawing.Point(8, 8)
        Me.panel4.Name = "panel4"
        Me.panel4.Size = New System.Drawing.Size(216, 497)
        Me.panel4.TabIndex = 0
        '
        'lvMember
        '
        Me.lvMember.AllowColumnReorder = True
        Me.lvMember.AutoSizeColumn = False
        Me.lvMember.AutoSort = True
        Me.lvMember.AutoSortEndUpdate = True
        Me.lvMember.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.chClassNum, Me.chMemberName})
        Me.lvMember.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvMember.fnSetColumnSizeSaveTF = True
        Me.lvMember.FullRowSelect = True
        Me.lvMember.GridLines = True
        Me.lvMember.HideSelection = False
        Me.lvMember.Location = New System.Drawing.Point(0, 184)
        Me.lvMember.MultiSelect = False
        Me.lvMember.Name = "lvMember"
        Me.lvMember.Size = New System.Drawing.Size(216, 313)
        Me.lvMember.SmallImageList = Me.imgEmoticon
        Me.lvMember.TabIndex = 19
        Me.lvMember.UseCompatibleStateImageBehavior = False
        Me.lvMember.vcCurrentIndex = -1
        Me.lvMember.vcCurrentListItemKey = ""
        Me.lvMember.vcSelectedIndex = -1
        Me.lvMember.View = System.Windows.Forms.View.Details
        Me.lvMember.VScrollPosition = 0
        '
        'chClassNum
        '
        Me.chClassNum.Tag = "chClassNum"
        Me.chClassNum.Text = "학번"
        Me.chClassNum.Width = 80
        '
        'chMemberName
        '
        Me.chMemberName.Tag = "chMemberName"
        Me.chMemberName.Text = "이름"
        Me.chMemberName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.chMemberName.Width = 70
        '
        'imgEmoticon
        '
        Me.imgEmoticon.ImageStream = CType(resources.GetObject("imgEmoticon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgEmoticon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgEmoticon.Images.SetKeyName(0, "e_1.gif")
        Me.imgEmoticon.Images.SetKeyName(1, "ew_1.gif")
        '
        'splitter3
        '
        Me.splitter3.Dock = System.Windows.Forms.DockStyle.Top
        Me.splitter3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.splitter3.Location = New System.Drawing.Point(0, 176)
        Me.splitter3.Name = "splitter3"
        Me.splitter3.Size = New System.Drawing.Size(216, 8)
        Me.splitter3.TabIndex = 18
        Me.splitter3.TabStop = False
        '
        'tvMemberGroup
        '
        Me.tvMemberGroup.Cursor = System.Windows.Forms.Cursors.Default
        Me.tvMemberGroup.Dock = System.Windows.Forms.DockStyle.Top
        Me.tvMemberGroup.Location = New System.Drawing.Point(0, 64)
        Me.tvMemberGroup.Name = "tvMemberGroup"
        Me.tvMemberGroup.Size = New System.Drawing.Size(216, 112)
        Me.tvMemberGroup.TabIndex = 15
        '
        'panel2
        '
        Me.panel2.Controls.Add(Me.panel4)
        Me.panel2.Dock = System.Windows.Forms.DockStyle.Left
        Me.panel2.Location = New System.Drawing.Point(0, 30)
        Me.panel2.Name = "panel2"
        Me.panel2.Padding = New System.Windows.Forms.Padding(8, 8, 0, 8)
        Me.panel2.Size = New System.Drawing.Size(224, 513)
        Me.panel2.TabIndex = 14
        '
        'btnRefresh
        '
        Me.btnRefresh.ButtonStyle = 1
        Me.btnRefresh.ButtonText = "새로고침"
        Me.btnRefresh.Location = New System.Drawing.Point(-1, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(60, 30)
        Me.btnRefresh.TabIndex = 0
        '
        'btnMemberAdd
        '
        Me.btnMemberAdd.ButtonStyle = 2
        Me.btnMemberAdd.ButtonText = "신규등록"
        Me.btnMemberAdd.Location = New System.Drawing.Point(59, 0)
        Me.btnMemberAdd.Name = "btnMemberAdd"
        Me.btnMemberAdd.Size = New System.Drawing.Size(60, 30)
        Me.btnMemberAdd.TabIndex = 1
        '
        'btnMemberMod
        '
        Me.btnMemberMod.ButtonStyle = 2
        Me.btnMemberMod.ButtonText = "수정"
        Me.btnMemberMod.Location = New System.Drawing.Point(119, 0)
        Me.btnMemberMod.Name = "btnMemberMod"
        Me.btnMemberMod.Size = New System.Drawing.Size(60, 30)
        Me.btnMemberMod.TabIndex = 2
        '
        'btnMemberDel
        '
        Me.btnMemberDel.ButtonStyle = 2
        Me.btnMemberDel.ButtonText = "삭제"
        Me.btnMemberDel.Location = New System.Drawing.Point(179, 0)
        Me.btnMemberDel.Name = "btnMemberDel"
        Me.btnMemberDel.Size = New System.Drawing.Size(60, 30)
        Me.btnMemberDel.TabIndex = 3
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = 4
        Me.btnClose.ButtonText = "창 닫기"
        Me.btnClose.Location = New System.Drawing.Point(239, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 30)
        Me.btnClose.TabIndex = 17
        '
        'frmMemberInfo
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(992, 565)
        Me.Controls.Add(Me.panel3)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.panel2)
        Me.Name = "frmMemberInfo"
        Me.Text = "원생 관리"
        Me.Controls.SetChildIndex(Me.pnlMenuOutLine, 0)
        Me.Controls.SetChildIndex(Me.panel2, 0)
        Me.Controls.SetChildIndex(Me.Splitter1, 0)
        Me.Controls.SetChildIndex(Me.panel3, 0)
        Me.pnlMenuOutLine.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.tpCaldaTia.ResumeLayout(False)
        Me.tpRegularExample.ResumeLayout(False)
        Me.tcExampleList.ResumeLayout(False)
        Me.panel3.ResumeLayout(False)
        Me.pnlSearchOpt.ResumeLayout(False)
        Me.pnlSearchOpt.PerformLayout()
        Me.panel4.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents tpCaldaTia As System.Windows.Forms.TabPage
    Private WithEvents tpRegularExample As System.Windows.Forms.TabPage
    Friend WithEvents btnExampleReport As NControlLibrary3.VistaControls.VistaButton
    Private WithEvents tcExampleList As System.Windows.Forms.TabControl
    Private WithEvents panel3 As System.Windows.Forms.Panel
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents btnSearch As NControlLibrary3.NControlMiniButton
    Friend WithEvents txtSearchName As NControlLibrary3.VistaControls.VistaBox
    Friend WithEvents Splitter2 As System.Windows.Forms.Splitter
    Friend pnlSearchOpt As NControlLibrary3.VistaControls.NgPanel
    Private WithEvents panel4 As System.Windows.Forms.Panel
    Friend WithEvents lvMember As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents chClassNum As System.Windows.Forms.ColumnHeader
    Friend WithEvents chMemberName As System.Windows.Forms.ColumnHeader
    Friend WithEvents splitter3 As System.Windows.Forms.Splitter
    Friend WithEvents tvMemberGroup As ucMemberGroup
    Private WithEvents panel2 As System.Windows.Forms.Panel
    Friend WithEvents btnRefresh As ucMiniButton
    Friend WithEvents btnClose As ucMiniButton
    Friend WithEvents btnMemberDel As ucMiniButton
    Friend WithEvents btnMemberMod As ucMiniButton
    Friend WithEvents btnMemberAdd As ucMiniButton
    Friend WithEvents imgEmoticon As System.Windows.Forms.ImageList
    Friend WithEvents lvCaldaTia As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents imgIcon As System.Windows.Forms.ImageList
    Friend WithEvents lvRegularExample As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Private WithEvents dtpAlwaysRegDate As NControlLibrary3.NControlDateTermPicker
    Private WithEvents dtpRegularRegDate As NControlLibrary3.NControlDateTermPicker
End Class
