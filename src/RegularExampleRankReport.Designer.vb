<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegularExampleRankReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport은 구성 요소 목록을 정리하는 데 사용되는 Dispose를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Microsoft Report Designer에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Microsoft Report Designer에 필요합니다.
    '수정하려면 Microsoft Report Designer를 사용하십시오.  
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.gcRankTable = New DevExpress.XtraGrid.GridControl()
        Me.gvRankTable = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.bgcMemberName = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.grdSubject01 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.grdSubject02 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.grdSubject03 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn8 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.grdSubject04 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn10 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.grdSubject05 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn12 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.총점 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn14 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn15 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand9 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn16 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn17 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlAVE = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlMemberCount = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlRegDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlExamTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker2 = New System.ComponentModel.BackgroundWorker()
        CType(Me.gcRankTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvRankTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.WinControlContainer1})
        Me.Detail.HeightF = 690.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.KeepTogether = False
        Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(797.0001!, 690.0!)
        Me.WinControlContainer1.StylePriority.UseBackColor = False
        Me.WinControlContainer1.StylePriority.UseBorderColor = False
        Me.WinControlContainer1.StylePriority.UseBorderDashStyle = False
        Me.WinControlContainer1.StylePriority.UseBorders = False
        Me.WinControlContainer1.StylePriority.UseBorderWidth = False
        Me.WinControlContainer1.StylePriority.UseFont = False
        Me.WinControlContainer1.StylePriority.UseForeColor = False
        Me.WinControlContainer1.StylePriority.UsePadding = False
        Me.WinControlContainer1.StylePriority.UseTextAlignment = False
        Me.WinControlContainer1.WinControl = Me.gcRankTable
        '
        'gcRankTable
        '
        Me.gcRankTable.Location = New System.Drawing.Point(112, 144)
        Me.gcRankTable.LookAndFeel.Style = DevExpress.LookAndFeel.LookAndFeelStyle.UltraFlat
        Me.gcRankTable.LookAndFeel.UseDefaultLookAndFeel = False
        Me.gcRankTable.MainView = Me.gvRankTable
        Me.gcRankTable.Name = "gcRankTable"
        Me.gcRankTable.Size = New System.Drawing.Size(765, 662)
        Me.gcRankTable.TabIndex = 42
        Me.gcRankTable.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvRankTable})
        Me.gcRankTable.Visible = False
        '
        'gvRankTable
        '
        Me.gvRankTable.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1, Me.gridBand3, Me.gridBand9})
        Me.gvRankTable.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.bgcMemberName, Me.BandedGridColumn2, Me.BandedGridColumn3, Me.BandedGridColumn4, Me.BandedGridColumn6, Me.BandedGridColumn8, Me.BandedGridColumn10, Me.BandedGridColumn12, Me.BandedGridColumn14, Me.BandedGridColumn15, Me.BandedGridColumn16, Me.BandedGridColumn17})
        Me.gvRankTable.GridControl = Me.gcRankTable
        Me.gvRankTable.Name = "gvRankTable"
        Me.gvRankTable.OptionsPrint.AutoWidth = False
        Me.gvRankTable.OptionsPrint.ExpandAllGroups = False
        Me.gvRankTable.OptionsPrint.PrintFooter = False
        Me.gvRankTable.OptionsPrint.PrintGroupFooter = False
        Me.gvRankTable.OptionsPrint.UsePrintStyles = False
        Me.gvRankTable.OptionsView.ShowIndicator = False
        '
        'GridBand1
        '
        Me.GridBand1.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.GridBand1.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.GridBand1.AppearanceHeader.Options.UseBackColor = True
        Me.GridBand1.AppearanceHeader.Options.UseForeColor = True
        Me.GridBand1.AppearanceHeader.Options.UseTextOptions = True
        Me.GridBand1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.GridBand1.Caption = "학생정보"
        Me.GridBand1.Columns.Add(Me.bgcMemberName)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn2)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn3)
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.OptionsBand.FixedWidth = True
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 186
        '
        'bgcMemberName
        '
        Me.bgcMemberName.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bgcMemberName.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.bgcMemberName.AppearanceCell.Options.UseBackColor = True
        Me.bgcMemberName.AppearanceCell.Options.UseFont = True
        Me.bgcMemberName.AppearanceCell.Options.UseTextOptions = True
        Me.bgcMemberName.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.bgcMemberName.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.bgcMemberName.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.bgcMemberName.AppearanceHeader.Options.UseBackColor = True
        Me.bgcMemberName.AppearanceHeader.Options.UseForeColor = True
        Me.bgcMemberName.AppearanceHeader.Options.UseTextOptions = True
        Me.bgcMemberName.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.bgcMemberName.Caption = "학생이름"
        Me.bgcMemberName.FieldName = "MemberName"
        Me.bgcMemberName.Name = "bgcMemberName"
        Me.bgcMemberName.Visible = True
        Me.bgcMemberName.Width = 96
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BandedGridColumn2.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn2.AppearanceCell.Options.UseBackColor = True
        Me.BandedGridColumn2.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn2.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BandedGridColumn2.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn2.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn2.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn2.Caption = "수험번호"
        Me.BandedGridColumn2.FieldName = "MemberCode"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 60
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BandedGridColumn3.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn3.AppearanceCell.Options.UseBackColor = True
        Me.BandedGridColumn3.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn3.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BandedGridColumn3.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn3.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn3.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn3.Caption = "성별"
        Me.BandedGridColumn3.FieldName = "Sex"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 30
        '
        'gridBand3
        '
        Me.gridBand3.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gridBand3.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gridBand3.AppearanceHeader.Options.UseBackColor = True
        Me.gridBand3.AppearanceHeader.Options.UseForeColor = True
        Me.gridBand3.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand3.Caption = "과목별점수"
        Me.gridBand3.Children.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.grdSubject01, Me.grdSubject02, Me.grdSubject03, Me.grdSubject04, Me.grdSubject05, Me.총점})
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.VisibleIndex = 1
        Me.gridBand3.Width = 293
        '
        'grdSubject01
        '
        Me.grdSubject01.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.grdSubject01.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.grdSubject01.AppearanceHeader.Options.UseBackColor = True
        Me.grdSubject01.AppearanceHeader.Options.UseForeColor = True
        Me.grdSubject01.AppearanceHeader.Options.UseTextOptions = True
        Me.grdSubject01.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grdSubject01.Columns.Add(Me.BandedGridColumn4)
        Me.grdSubject01.Name = "grdSubject01"
        Me.grdSubject01.VisibleIndex = 0
        Me.grdSubject01.Width = 39
        '
        'BandedGridColumn4
        '
        Me.BandedGridColumn4.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn4.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn4.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn4.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.BandedGridColumn4.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn4.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn4.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn4.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn4.Caption = "점수"
        Me.BandedGridColumn4.FieldName = "Score1"
        Me.BandedGridColumn4.Name = "BandedGridColumn4"
        Me.BandedGridColumn4.Visible = True
        Me.BandedGridColumn4.Width = 39
        '
        'grdSubject02
        '
        Me.grdSubject02.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.grdSubject02.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.grdSubject02.AppearanceHeader.Options.UseBackColor = True
        Me.grdSubject02.AppearanceHeader.Options.UseForeColor = True
        Me.grdSubject02.AppearanceHeader.Options.UseTextOptions = True
        Me.grdSubject02.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grdSubject02.Columns.Add(Me.BandedGridColumn6)
        Me.grdSubject02.Name = "grdSubject02"
        Me.grdSubject02.VisibleIndex = 1
        Me.grdSubject02.Width = 39
        '
        'BandedGridColumn6
        '
        Me.BandedGridColumn6.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn6.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn6.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn6.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.BandedGridColumn6.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn6.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn6.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn6.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn6.Caption = "점수"
        Me.BandedGridColumn6.FieldName = "Score2"
        Me.BandedGridColumn6.Name = "BandedGridColumn6"
        Me.BandedGridColumn6.Visible = True
        Me.BandedGridColumn6.Width = 39
        '
        'grdSubject03
        '
        Me.grdSubject03.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.grdSubject03.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.grdSubject03.AppearanceHeader.Options.UseBackColor = True
        Me.grdSubject03.AppearanceHeader.Options.UseForeColor = True
        Me.grdSubject03.AppearanceHeader.Options.UseTextOptions = True
        Me.grdSubject03.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grdSubject03.Columns.Add(Me.BandedGridColumn8)
        Me.grdSubject03.Name = "grdSubject03"
        Me.grdSubject03.VisibleIndex = 2
        Me.grdSubject03.Width = 39
        '
        'BandedGridColumn8
        '
        Me.BandedGridColumn8.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn8.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn8.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn8.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn8.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.BandedGridColumn8.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn8.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn8.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn8.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn8.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn8.Caption = "점수"
        Me.BandedGridColumn8.FieldName = "Score3"
        Me.BandedGridColumn8.Name = "BandedGridColumn8"
        Me.BandedGridColumn8.Visible = True
        Me.BandedGridColumn8.Width = 39
        '
        'grdSubject04
        '
        Me.grdSubject04.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.grdSubject04.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.grdSubject04.AppearanceHeader.Options.UseBackColor = True
        Me.grdSubject04.AppearanceHeader.Options.UseForeColor = True
        Me.grdSubject04.AppearanceHeader.Options.UseTextOptions = True
        Me.grdSubject04.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grdSubject04.Columns.Add(Me.BandedGridColumn10)
        Me.grdSubject04.Name = "grdSubject04"
        Me.grdSubject04.VisibleIndex = 3
        Me.grdSubject04.Width = 39
        '
        'BandedGridColumn10
        '
        Me.BandedGridColumn10.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn10.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn10.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn10.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn10.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.BandedGridColumn10.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn10.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn10.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn10.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn10.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn10.Caption = "점수"
        Me.BandedGridColumn10.FieldName = "Score4"
        Me.BandedGridColumn10.Name = "BandedGridColumn10"
        Me.BandedGridColumn10.Visible = True
        Me.BandedGridColumn10.Width = 39
        '
        'grdSubject05
        '
        Me.grdSubject05.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.grdSubject05.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.grdSubject05.AppearanceHeader.Options.UseBackColor = True
        Me.grdSubject05.AppearanceHeader.Options.UseForeColor = True
        Me.grdSubject05.AppearanceHeader.Options.UseTextOptions = True
        Me.grdSubject05.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.grdSubject05.Columns.Add(Me.BandedGridColumn12)
        Me.grdSubject05.Name = "grdSubject05"
        Me.grdSubject05.VisibleIndex = 4
        Me.grdSubject05.Width = 39
        '
        'BandedGridColumn12
        '
        Me.BandedGridColumn12.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn12.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn12.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn12.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn12.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.BandedGridColumn12.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn12.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn12.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn12.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn12.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn12.Caption = "점수"
        Me.BandedGridColumn12.FieldName = "Score5"
        Me.BandedGridColumn12.Name = "BandedGridColumn12"
        Me.BandedGridColumn12.Visible = True
        Me.BandedGridColumn12.Width = 39
        '
        '총점
        '
        Me.총점.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.총점.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.총점.AppearanceHeader.Options.UseBackColor = True
        Me.총점.AppearanceHeader.Options.UseForeColor = True
        Me.총점.AppearanceHeader.Options.UseTextOptions = True
        Me.총점.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.총점.Caption = "총점"
        Me.총점.Columns.Add(Me.BandedGridColumn14)
        Me.총점.Columns.Add(Me.BandedGridColumn15)
        Me.총점.Name = "총점"
        Me.총점.VisibleIndex = 5
        Me.총점.Width = 98
        '
        'BandedGridColumn14
        '
        Me.BandedGridColumn14.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn14.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn14.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn14.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn14.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.BandedGridColumn14.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn14.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn14.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn14.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn14.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn14.Caption = "합계"
        Me.BandedGridColumn14.FieldName = "TotalScore"
        Me.BandedGridColumn14.Name = "BandedGridColumn14"
        Me.BandedGridColumn14.Visible = True
        Me.BandedGridColumn14.Width = 49
        '
        'BandedGridColumn15
        '
        Me.BandedGridColumn15.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn15.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn15.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn15.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn15.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(208, Byte), Integer), CType(CType(89, Byte), Integer), CType(CType(76, Byte), Integer))
        Me.BandedGridColumn15.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn15.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn15.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn15.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn15.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn15.Caption = "평균"
        Me.BandedGridColumn15.FieldName = "AVE"
        Me.BandedGridColumn15.Name = "BandedGridColumn15"
        Me.BandedGridColumn15.Visible = True
        Me.BandedGridColumn15.Width = 49
        '
        'gridBand9
        '
        Me.gridBand9.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(50, Byte), Integer), CType(CType(96, Byte), Integer), CType(CType(98, Byte), Integer))
        Me.gridBand9.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gridBand9.AppearanceHeader.Options.UseBackColor = True
        Me.gridBand9.AppearanceHeader.Options.UseForeColor = True
        Me.gridBand9.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand9.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand9.Caption = "전체석차"
        Me.gridBand9.Columns.Add(Me.BandedGridColumn16)
        Me.gridBand9.Columns.Add(Me.BandedGridColumn17)
        Me.gridBand9.Name = "gridBand9"
        Me.gridBand9.OptionsBand.FixedWidth = True
        Me.gridBand9.VisibleIndex = 2
        Me.gridBand9.Width = 94
        '
        'BandedGridColumn16
        '
        Me.BandedGridColumn16.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BandedGridColumn16.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn16.AppearanceCell.Options.UseBackColor = True
        Me.BandedGridColumn16.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn16.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn16.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn16.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.BandedGridColumn16.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn16.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn16.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn16.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn16.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn16.Caption = "석차"
        Me.BandedGridColumn16.FieldName = "TotalRank"
        Me.BandedGridColumn16.Name = "BandedGridColumn16"
        Me.BandedGridColumn16.Visible = True
        Me.BandedGridColumn16.Width = 47
        '
        'BandedGridColumn17
        '
        Me.BandedGridColumn17.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(242, Byte), Integer), CType(CType(242, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.BandedGridColumn17.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn17.AppearanceCell.Options.UseBackColor = True
        Me.BandedGridColumn17.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn17.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn17.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn17.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(74, Byte), Integer), CType(CType(144, Byte), Integer), CType(CType(148, Byte), Integer))
        Me.BandedGridColumn17.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn17.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn17.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn17.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn17.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn17.Caption = "인원"
        Me.BandedGridColumn17.FieldName = "MemberCount"
        Me.BandedGridColumn17.Name = "BandedGridColumn17"
        Me.BandedGridColumn17.Visible = True
        Me.BandedGridColumn17.Width = 47
        '
        'TopMargin
        '
        Me.TopMargin.BorderWidth = 1.0!
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel6, Me.xlAVE, Me.XrLabel4, Me.xlMemberCount, Me.xlRegDate, Me.XrLabel2, Me.xlExamTitle})
        Me.TopMargin.HeightF = 100.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.StylePriority.UseBorderWidth = False
        Me.TopMargin.StylePriority.UsePadding = False
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrLabel6
        '
        Me.XrLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrLabel6.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel6.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(435.8334!, 68.99999!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(92.91663!, 23.0!)
        Me.XrLabel6.StylePriority.UseBackColor = False
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "전체총점 평균"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xlAVE
        '
        Me.xlAVE.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlAVE.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlAVE.LocationFloat = New DevExpress.Utils.PointFloat(528.75!, 68.99999!)
        Me.xlAVE.Name = "xlAVE"
        Me.xlAVE.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlAVE.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.xlAVE.StylePriority.UseBorders = False
        Me.xlAVE.StylePriority.UseFont = False
        Me.xlAVE.StylePriority.UseTextAlignment = False
        Me.xlAVE.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel4
        '
        Me.XrLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrLabel4.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel4.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(217.9167!, 68.99999!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(92.91666!, 23.0!)
        Me.XrLabel4.StylePriority.UseBackColor = False
        Me.XrLabel4.StylePriority.UseBorders = False
        Me.XrLabel4.StylePriority.UseFont = False
        Me.XrLabel4.StylePriority.UseTextAlignment = False
        Me.XrLabel4.Text = "응시인원"
        Me.XrLabel4.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xlMemberCount
        '
        Me.xlMemberCount.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlMemberCount.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlMemberCount.LocationFloat = New DevExpress.Utils.PointFloat(310.8334!, 68.99999!)
        Me.xlMemberCount.Name = "xlMemberCount"
        Me.xlMemberCount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlMemberCount.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.xlMemberCount.StylePriority.UseBorders = False
        Me.xlMemberCount.StylePriority.UseFont = False
        Me.xlMemberCount.StylePriority.UseTextAlignment = False
        Me.xlMemberCount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xlRegDate
        '
        Me.xlRegDate.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlRegDate.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlRegDate.LocationFloat = New DevExpress.Utils.PointFloat(92.91665!, 68.99999!)
        Me.xlRegDate.Name = "xlRegDate"
        Me.xlRegDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlRegDate.SizeF = New System.Drawing.SizeF(125.0!, 23.0!)
        Me.xlRegDate.StylePriority.UseBorders = False
        Me.xlRegDate.StylePriority.UseFont = False
        Me.xlRegDate.StylePriority.UseTextAlignment = False
        Me.xlRegDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel2
        '
        Me.XrLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrLabel2.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 68.99999!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(92.91666!, 23.0!)
        Me.XrLabel2.StylePriority.UseBackColor = False
        Me.XrLabel2.StylePriority.UseBorders = False
        Me.XrLabel2.StylePriority.UseFont = False
        Me.XrLabel2.StylePriority.UseTextAlignment = False
        Me.XrLabel2.Text = "시험일자"
        Me.XrLabel2.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xlExamTitle
        '
        Me.xlExamTitle.BackColor = System.Drawing.Color.SteelBlue
        Me.xlExamTitle.Font = New System.Drawing.Font("맑은 고딕", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.xlExamTitle.ForeColor = System.Drawing.Color.White
        Me.xlExamTitle.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 26.66667!)
        Me.xlExamTitle.Name = "xlExamTitle"
        Me.xlExamTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlExamTitle.SizeF = New System.Drawing.SizeF(797.0!, 33.42!)
        Me.xlExamTitle.StylePriority.UseBackColor = False
        Me.xlExamTitle.StylePriority.UseFont = False
        Me.xlExamTitle.StylePriority.UseForeColor = False
        Me.xlExamTitle.StylePriority.UseTextAlignment = False
        Me.xlExamTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 21.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'RegularExampleRankReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Margins = New System.Drawing.Printing.Margins(15, 15, 100, 21)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "15.1"
        CType(Me.gcRankTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvRankTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub

    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents BackgroundWorker2 As System.ComponentModel.BackgroundWorker
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents gcRankTable As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvRankTable As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents bgcMemberName As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn8 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn10 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn12 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn14 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn15 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn16 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn17 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents xlRegDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xlExamTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xlAVE As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xlMemberCount As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents grdSubject01 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents grdSubject02 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents grdSubject03 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents grdSubject04 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents grdSubject05 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents 총점 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand9 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
End Class
