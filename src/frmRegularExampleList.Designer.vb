<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRegularExampleList
    Inherits _00frmChildForm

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmRegularExampleList))
        Me.txtSearch = New NControlLibrary3.VistaControls.VistaBox()
        Me.dtpRegDate = New NControlLibrary3.NControlDateTermPicker()
        Me.panel2 = New System.Windows.Forms.Panel()
        Me.btnSearch = New NControlLibrary3.NControlMiniButton()
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clSubject = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.clType = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.lvRegularExample = New NControlLibrary3.VistaControls.VistaList()
        Me.imgIcon = New System.Windows.Forms.ImageList(Me.components)
        Me.btnRefresh = New OMR_PRO.ucMiniButton()
        Me.btnExampleAdd = New OMR_PRO.ucMiniButton()
        Me.btnExampleMod = New OMR_PRO.ucMiniButton()
        Me.btnExampleMark = New OMR_PRO.ucMiniButton()
        Me.btnMarkDel = New OMR_PRO.ucMiniButton()
        Me.btnExampleDel = New OMR_PRO.ucMiniButton()
        Me.btnRankTable = New OMR_PRO.ucMiniButton()
        Me.btnAnswerTable = New OMR_PRO.ucMiniButton()
        Me.btnTotalPrint = New OMR_PRO.ucMiniButton()
        Me.btnClose = New OMR_PRO.ucMiniButton()
        Me.pnlMenuOutLine.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.btnClose)
        Me.Panel1.Controls.Add(Me.btnTotalPrint)
        Me.Panel1.Controls.Add(Me.btnAnswerTable)
        Me.Panel1.Controls.Add(Me.btnRankTable)
        Me.Panel1.Controls.Add(Me.btnExampleDel)
        Me.Panel1.Controls.Add(Me.btnMarkDel)
        Me.Panel1.Controls.Add(Me.btnExampleMark)
        Me.Panel1.Controls.Add(Me.btnExampleMod)
        Me.Panel1.Controls.Add(Me.btnExampleAdd)
        Me.Panel1.Controls.Add(Me.btnRefresh)
        '
        'txtSearch
        '
        Me.txtSearch.fnSetEnterToTabTF = False
        Me.txtSearch.ForeColor = System.Drawing.Color.Black
        Me.txtSearch.InputAutoComma = False
        Me.txtSearch.InputDecimalPoint = False
        Me.txtSearch.InputMinus = False
        Me.txtSearch.InputNumber = False
        Me.txtSearch.InputPlus = False
        Me.txtSearch.InputRequire = False
        Me.txtSearch.Location = New System.Drawing.Point(224, 8)
        Me.txtSearch.MaxLength = 40
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.SetBackColorChange = True
        Me.txtSearch.Size = New System.Drawing.Size(161, 21)
        Me.txtSearch.TabIndex = 5
        Me.txtSearch.TextDefault = ""
        '
        'dtpRegDate
        '
        Me.dtpRegDate.BackColor = System.Drawing.Color.Transparent
        Me.dtpRegDate.fnSetCustomFormat = "yyyy년 MM월"
        Me.dtpRegDate.fnSetCustomFormatUseTF = False
        Me.dtpRegDate.fnSetEnterToTabTF = False
        Me.dtpRegDate.Location = New System.Drawing.Point(12, 8)
        Me.dtpRegDate.Name = "dtpRegDate"
        Me.dtpRegDate.SetCalendarEnentEnabled = True
        Me.dtpRegDate.SetMaxTerm = 12
        Me.dtpRegDate.SetPreNextTerm = NControlLibrary3.NControlDateTermPicker.PreNextTermDiv.YEAR_MONTH
        Me.dtpRegDate.SetViewDefaultTerm = False
        Me.dtpRegDate.SetViewTermEnabled = False
        Me.dtpRegDate.Size = New System.Drawing.Size(252, 21)
        Me.dtpRegDate.TabIndex = 0
        '
        'panel2
        '
        Me.panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panel2.BackColor = System.Drawing.Color.White
        Me.panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.panel2.Controls.Add(Me.txtSearch)
        Me.panel2.Controls.Add(Me.btnSearch)
        Me.panel2.Controls.Add(Me.dtpRegDate)
        Me.panel2.Location = New System.Drawing.Point(8, 40)
        Me.panel2.Name = "panel2"
        Me.panel2.Size = New System.Drawing.Size(976, 40)
        Me.panel2.TabIndex = 39
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.SystemColors.Control
        Me.btnSearch.BackgroundImage = CType(resources.GetObject("btnSearch.BackgroundImage"), System.Drawing.Image)
        Me.btnSearch.ButtonEnabled = True
        Me.btnSearch.ButtonType = NControlLibrary3.NControlButton.ButtonType.DEFAULT
        Me.btnSearch.ButtonType2 = NControlLibrary3.NControlMiniButton.ButonTypeText.DEFAULT
        Me.btnSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch.Location = New System.Drawing.Point(384, 8)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(40, 21)
        Me.btnSearch.TabIndex = 6
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "등록일자"
        Me.ColumnHeader3.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader3.Width = 100
        '
        'clSubject
        '
        Me.clSubject.Text = "과목"
        Me.clSubject.Width = 400
        '
        'clType
        '
        Me.clType.Text = "구분"
        Me.clType.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.clType.Width = 100
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "시험명"
        Me.ColumnHeader1.Width = 300
        '
        'lvRegularExample
        '
        Me.lvRegularExample.AllowColumnReorder = True
        Me.lvRegularExample.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lvRegularExample.AutoSizeColumn = False
        Me.lvRegularExample.AutoSort = True
        Me.lvRegularExample.AutoSortEndUpdate = True
        Me.lvRegularExample.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.clType, Me.clSubject, Me.ColumnHeader3})
        Me.lvRegularExample.fnSetColumnSizeSaveTF = True
        Me.lvRegularExample.FullRowSelect = True
        Me.lvRegularExample.GridLines = True
        Me.lvRegularExample.HideSelection = False
        Me.lvRegularExample.Location = New System.Drawing.Point(8, 88)
        Me.lvRegularExample.MultiSelect = False
        Me.lvRegularExample.Name = "lvRegularExample"
        Me.lvRegularExample.Size = New System.Drawing.Size(976, 448)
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
        'imgIcon
        '
        Me.imgIcon.ImageStream = CType(resources.GetObject("imgIcon.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.imgIcon.TransparentColor = System.Drawing.Color.Transparent
        Me.imgIcon.Images.SetKeyName(0, "default_1.gif")
        '
        'btnRefresh
        '
        Me.btnRefresh.ButtonStyle = 1
        Me.btnRefresh.ButtonText = "새로고침"
        Me.btnRefresh.Location = New System.Drawing.Point(-1, 0)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(60, 30)
        Me.btnRefresh.TabIndex = 40
        '
        'btnExampleAdd
        '
        Me.btnExampleAdd.ButtonStyle = 2
        Me.btnExampleAdd.ButtonText = "시험등록"
        Me.btnExampleAdd.Location = New System.Drawing.Point(59, 0)
        Me.btnExampleAdd.Name = "btnExampleAdd"
        Me.btnExampleAdd.Size = New System.Drawing.Size(60, 30)
        Me.btnExampleAdd.TabIndex = 41
        '
        'btnExampleMod
        '
        Me.btnExampleMod.ButtonStyle = 2
        Me.btnExampleMod.ButtonText = "수정"
        Me.btnExampleMod.Location = New System.Drawing.Point(119, 0)
        Me.btnExampleMod.Name = "btnExampleMod"
        Me.btnExampleMod.Size = New System.Drawing.Size(60, 30)
        Me.btnExampleMod.TabIndex = 42
        '
        'btnExampleMark
        '
        Me.btnExampleMark.ButtonStyle = 2
        Me.btnExampleMark.ButtonText = "채점"
        Me.btnExampleMark.Location = New System.Drawing.Point(179, 0)
        Me.btnExampleMark.Name = "btnExampleMark"
        Me.btnExampleMark.Size = New System.Drawing.Size(60, 30)
        Me.btnExampleMark.TabIndex = 43
        '
        'btnMarkDel
        '
        Me.btnMarkDel.ButtonStyle = 2
        Me.btnMarkDel.ButtonText = "초기화"
        Me.btnMarkDel.Location = New System.Drawing.Point(239, 0)
        Me.btnMarkDel.Name = "btnMarkDel"
        Me.btnMarkDel.Size = New System.Drawing.Size(60, 30)
        Me.btnMarkDel.TabIndex = 44
        '
        'btnExampleDel
        '
        Me.btnExampleDel.ButtonStyle = 2
        Me.btnExampleDel.ButtonText = "삭제"
        Me.btnExampleDel.Location = New System.Drawing.Point(299, 0)
        Me.btnExampleDel.Name = "btnExampleDel"
        Me.btnExampleDel.Size = New System.Drawing.Size(60, 30)
        Me.btnExampleDel.TabIndex = 45
        '
        'btnRankTable
        '
        Me.btnRankTable.ButtonStyle = 2
        Me.btnRankTable.ButtonText = "순위표  출력"
        Me.btnRankTable.Location = New System.Drawing.Point(359, 0)
        Me.btnRankTable.Name = "btnRankTable"
        Me.btnRankTable.Size = New System.Drawing.Size(60, 30)
        Me.btnRankTable.TabIndex = 46
        '
        'btnAnswerTable
        '
        Me.btnAnswerTable.ButtonStyle = 2
        Me.btnAnswerTable.ButtonText = "   문항    분석표"
        Me.btnAnswerTable.Location = New System.Drawing.Point(419, 0)
        Me.btnAnswerTable.Name = "btnAnswerTable"
        Me.btnAnswerTable.Size = New System.Drawing.Size(60, 30)
        Me.btnAnswerTable.TabIndex = 47
        '
        'btnTotalPrint
        '
        Me.btnTotalPrint.ButtonStyle = 2
        Me.btnTotalPrint.ButtonText = "일괄출력"
        Me.btnTotalPrint.Location = New System.Drawing.Point(479, 0)
        Me.btnTotalPrint.Name = "btnTotalPrint"
        Me.btnTotalPrint.Size = New System.Drawing.Size(60, 30)
        Me.btnTotalPrint.TabIndex = 48
        '
        'btnClose
        '
        Me.btnClose.ButtonStyle = 4
        Me.btnClose.ButtonText = "창 닫기"
        Me.btnClose.Location = New System.Drawing.Point(539, 0)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(60, 30)
        Me.btnClose.TabIndex = 49
        '
        'frmRegularExampleList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 12.0!)
        Me.ClientSize = New System.Drawing.Size(992, 565)
        Me.Controls.Add(Me.panel2)
        Me.Controls.Add(Me.lvRegularExample)
        Me.Name = "frmRegularExampleList"
        Me.Text = "정시시험 관리"
        Me.Controls.SetChildIndex(Me.pnlMenuOutLine, 0)
        Me.Controls.SetChildIndex(Me.lvRegularExample, 0)
        Me.Controls.SetChildIndex(Me.panel2, 0)
        Me.pnlMenuOutLine.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.panel2.ResumeLayout(False)
        Me.panel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSearch As NControlLibrary3.VistaControls.VistaBox
    Private WithEvents dtpRegDate As NControlLibrary3.NControlDateTermPicker
    Private WithEvents panel2 As Panel
    Friend WithEvents btnSearch As NControlLibrary3.NControlMiniButton
    Friend WithEvents ColumnHeader3 As ColumnHeader
    Friend WithEvents clSubject As ColumnHeader
    Friend WithEvents clType As ColumnHeader
    Friend WithEvents ColumnHeader1 As ColumnHeader
    Friend WithEvents lvRegularExample As NControlLibrary3.VistaControls.VistaList
    Friend WithEvents btnRefresh As ucMiniButton
    Friend WithEvents btnExampleAdd As ucMiniButton
    Friend WithEvents btnExampleMod As ucMiniButton
    Friend WithEvents btnClose As ucMiniButton
    Friend WithEvents btnTotalPrint As ucMiniButton
    Friend WithEvents btnAnswerTable As ucMiniButton
    Friend WithEvents btnRankTable As ucMiniButton
    Friend WithEvents btnExampleDel As ucMiniButton
    Friend WithEvents btnMarkDel As ucMiniButton
    Friend WithEvents btnExampleMark As ucMiniButton
    Friend WithEvents imgIcon As ImageList
End Class
