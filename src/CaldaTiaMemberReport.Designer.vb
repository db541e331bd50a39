Partial Class CaldaTiaMemberReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'NOTE: The following procedure is required by the Designer
    'It can be modified using the Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim RadarDiagram3 As DevExpress.XtraCharts.RadarDiagram = New DevExpress.XtraCharts.RadarDiagram()
        Dim Series1 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint1 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("First", New Object() {CType(0.6R, Double)})
        Dim SeriesPoint2 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("1", New Object() {CType(2.1R, Double)})
        Dim SeriesPoint3 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("2", New Object() {CType(5.8R, Double)})
        Dim SeriesPoint4 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("3", New Object() {CType(7.4R, Double)})
        Dim SeriesPoint5 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("4", New Object() {CType(9.2R, Double)})
        Dim RadarLineSeriesView1 As DevExpress.XtraCharts.RadarLineSeriesView = New DevExpress.XtraCharts.RadarLineSeriesView()
        Dim Series2 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint6 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("A", New Object() {CType(2.3R, Double)})
        Dim SeriesPoint7 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("B", New Object() {CType(4.4R, Double)})
        Dim SeriesPoint8 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("C", New Object() {CType(7.4R, Double)})
        Dim SeriesPoint9 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("D", New Object() {CType(3.8R, Double)})
        Dim SeriesPoint10 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint("E", New Object() {CType(4.0R, Double)})
        Dim RadarLineSeriesView2 As DevExpress.XtraCharts.RadarLineSeriesView = New DevExpress.XtraCharts.RadarLineSeriesView()
        Dim ShapeRectangle1 As DevExpress.XtraPrinting.Shape.ShapeRectangle = New DevExpress.XtraPrinting.Shape.ShapeRectangle()
        Dim XYDiagram1 As DevExpress.XtraCharts.XYDiagram = New DevExpress.XtraCharts.XYDiagram()
        Dim Series3 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint11 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(0.0R, New Object() {CType(8.1R, Double)})
        Dim SeriesPoint12 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(10.0R, New Object() {CType(8.7R, Double)})
        Dim SeriesPoint13 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(20.0R, New Object() {CType(8.3R, Double)})
        Dim SeriesPoint14 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(30.0R, New Object() {CType(2.7R, Double)})
        Dim SeriesPoint15 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(40.0R, New Object() {CType(0.5R, Double)})
        Dim SeriesPoint16 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(50.0R, New Object() {CType(5.0R, Double)})
        Dim SeriesPoint17 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(60.0R, New Object() {CType(2.0R, Double)})
        Dim SeriesPoint18 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(70.0R, New Object() {CType(4.0R, Double)})
        Dim SeriesPoint19 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(80.0R, New Object() {CType(2.0R, Double)})
        Dim SeriesPoint20 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(90.0R, New Object() {CType(5.0R, Double)})
        Dim SeriesPoint21 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(100.0R, New Object() {CType(7.0R, Double)})
        Dim SeriesPoint22 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(100.0R, New Object() {CType(3.0R, Double)})
        Dim SideBySideBarSeriesView2 As DevExpress.XtraCharts.SideBySideBarSeriesView = New DevExpress.XtraCharts.SideBySideBarSeriesView()
        Dim Series4 As DevExpress.XtraCharts.Series = New DevExpress.XtraCharts.Series()
        Dim SeriesPoint23 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(0.0R, New Object() {CType(0.0R, Double)})
        Dim SeriesPoint24 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(10.0R, New Object() {CType(5.0R, Double)})
        Dim SeriesPoint25 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(20.0R, New Object() {CType(6.0R, Double)})
        Dim SeriesPoint26 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(30.0R, New Object() {CType(7.0R, Double)})
        Dim SeriesPoint27 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(40.0R, New Object() {CType(8.0R, Double)})
        Dim SeriesPoint28 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(50.0R, New Object() {CType(9.0R, Double)})
        Dim SeriesPoint29 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(60.0R, New Object() {CType(50.0R, Double)})
        Dim SeriesPoint30 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(70.0R, New Object() {CType(5.0R, Double)})
        Dim SeriesPoint31 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(80.0R, New Object() {CType(8.0R, Double)})
        Dim SeriesPoint32 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(90.0R, New Object() {CType(9.0R, Double)})
        Dim SeriesPoint33 As DevExpress.XtraCharts.SeriesPoint = New DevExpress.XtraCharts.SeriesPoint(100.0R, New Object() {CType(4.0R, Double)})
        Dim Line1 As DevExpress.XtraCharts.LineSeriesView = New DevExpress.XtraCharts.LineSeriesView()
        Dim ShapeRectangle2 As DevExpress.XtraPrinting.Shape.ShapeRectangle = New DevExpress.XtraPrinting.Shape.ShapeRectangle()
        Me.cstHeader = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.cstSubTitle = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.cstTableHeader = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.cstTableBody = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.XrTable1 = New DevExpress.XtraReports.UI.XRTable()
        Me.XrTableRow1 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.XrTableCell1 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell2 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell3 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell4 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableCell5 = New DevExpress.XtraReports.UI.XRTableCell()
        Me.XrTableRow2 = New DevExpress.XtraReports.UI.XRTableRow()
        Me.xlMemberName = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xlMemberCode = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xlDiv = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xlRegDate = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xlExamDiv = New DevExpress.XtraReports.UI.XRTableCell()
        Me.xlReportTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.bnd1 = New DevExpress.XtraReports.UI.SubBand()
        Me.xl_1_RankTotal = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_All_Total = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP10_Total = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP30_Total = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_MyScoreTotal = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AdjustTotal = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_All_05 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP10_05 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP30_05 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_MyScore05 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Adjust05 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Rank05 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_All_04 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP10_04 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP30_04 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_MyScore04 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Adjust04 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Rank04 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_All_03 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP10_03 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP30_03 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_MyScore03 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Adjust03 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Rank03 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_All_02 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP10_02 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP30_02 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_MyScore02 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Adjust02 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Rank02 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_All_01 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP10_01 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_AVE_TOP30_01 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_MyScore01 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Adjust01 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_SubjectName02 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_SubjectName03 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_SubjectName04 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_SubjectName05 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel7 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_Rank01 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel16 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel15 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel14 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel13 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel12 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xl_1_SubjectName01 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel10 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel3 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.chtBnd1 = New DevExpress.XtraReports.UI.XRChart()
        Me.bnd2 = New DevExpress.XtraReports.UI.SubBand()
        Me.XrLabel8 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrShape2 = New DevExpress.XtraReports.UI.XRShape()
        Me.XrLabel120 = New DevExpress.XtraReports.UI.XRLabel()
        Me.chtBnd2 = New DevExpress.XtraReports.UI.XRChart()
        Me.XrLabel5 = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrShape1 = New DevExpress.XtraReports.UI.XRShape()
        Me.bnd3 = New DevExpress.XtraReports.UI.SubBand()
        Me.XrLabel44 = New DevExpress.XtraReports.UI.XRLabel()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.XrPageInfo1 = New DevExpress.XtraReports.UI.XRPageInfo()
        Me.cstSubSubTitle = New DevExpress.XtraReports.UI.XRControlStyle()
        Me.NumericChartRangeControlClient1 = New DevExpress.XtraEditors.NumericChartRangeControlClient()
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtBnd1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RadarDiagram3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RadarLineSeriesView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(RadarLineSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chtBnd2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(XYDiagram1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Line1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericChartRangeControlClient1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'cstHeader
        '
        Me.cstHeader.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.cstHeader.Font = New System.Drawing.Font("맑은 고딕", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cstHeader.Name = "cstHeader"
        Me.cstHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.cstHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'cstSubTitle
        '
        Me.cstSubTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.cstSubTitle.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.cstSubTitle.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cstSubTitle.ForeColor = System.Drawing.Color.White
        Me.cstSubTitle.Name = "cstSubTitle"
        Me.cstSubTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.cstSubTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'cstTableHeader
        '
        Me.cstTableHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(176, Byte), Integer), CType(CType(201, Byte), Integer), CType(CType(216, Byte), Integer))
        Me.cstTableHeader.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.cstTableHeader.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cstTableHeader.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cstTableHeader.Name = "cstTableHeader"
        Me.cstTableHeader.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.cstTableHeader.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'cstTableBody
        '
        Me.cstTableBody.BackColor = System.Drawing.Color.FromArgb(CType(CType(228, Byte), Integer), CType(CType(237, Byte), Integer), CType(CType(242, Byte), Integer))
        Me.cstTableBody.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.cstTableBody.Borders = CType((DevExpress.XtraPrinting.BorderSide.Right Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.cstTableBody.Font = New System.Drawing.Font("맑은 고딕", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.cstTableBody.Name = "cstTableBody"
        Me.cstTableBody.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.cstTableBody.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrTable1, Me.xlReportTitle})
        Me.Detail.Dpi = 254.0!
        Me.Detail.HeightF = 401.0!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.Detail.SubBands.AddRange(New DevExpress.XtraReports.UI.SubBand() {Me.bnd1, Me.bnd2, Me.bnd3})
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrTable1
        '
        Me.XrTable1.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrTable1.Dpi = 254.0!
        Me.XrTable1.LocationFloat = New DevExpress.Utils.PointFloat(20.31998!, 215.9508!)
        Me.XrTable1.Name = "XrTable1"
        Me.XrTable1.Rows.AddRange(New DevExpress.XtraReports.UI.XRTableRow() {Me.XrTableRow1, Me.XrTableRow2})
        Me.XrTable1.SizeF = New System.Drawing.SizeF(2004.06!, 127.0!)
        Me.XrTable1.StylePriority.UseBorders = False
        '
        'XrTableRow1
        '
        Me.XrTableRow1.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.XrTableCell1, Me.XrTableCell2, Me.XrTableCell3, Me.XrTableCell4, Me.XrTableCell5})
        Me.XrTableRow1.Dpi = 254.0!
        Me.XrTableRow1.Name = "XrTableRow1"
        Me.XrTableRow1.Weight = 1.0R
        '
        'XrTableCell1
        '
        Me.XrTableCell1.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrTableCell1.Dpi = 254.0!
        Me.XrTableCell1.Name = "XrTableCell1"
        Me.XrTableCell1.StyleName = "cstTableHeader"
        Me.XrTableCell1.StylePriority.UseBorderDashStyle = False
        Me.XrTableCell1.StylePriority.UseBorders = False
        Me.XrTableCell1.StylePriority.UseFont = False
        Me.XrTableCell1.Text = "이  름"
        Me.XrTableCell1.Weight = 1.0R
        '
        'XrTableCell2
        '
        Me.XrTableCell2.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell2.Dpi = 254.0!
        Me.XrTableCell2.Name = "XrTableCell2"
        Me.XrTableCell2.StyleName = "cstTableHeader"
        Me.XrTableCell2.StylePriority.UseBorders = False
        Me.XrTableCell2.Text = "수험번호"
        Me.XrTableCell2.Weight = 1.0R
        '
        'XrTableCell3
        '
        Me.XrTableCell3.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell3.Dpi = 254.0!
        Me.XrTableCell3.Name = "XrTableCell3"
        Me.XrTableCell3.StyleName = "cstTableHeader"
        Me.XrTableCell3.StylePriority.UseBorders = False
        Me.XrTableCell3.Text = "직렬"
        Me.XrTableCell3.Weight = 1.0R
        '
        'XrTableCell4
        '
        Me.XrTableCell4.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell4.Dpi = 254.0!
        Me.XrTableCell4.Name = "XrTableCell4"
        Me.XrTableCell4.StyleName = "cstTableHeader"
        Me.XrTableCell4.StylePriority.UseBorders = False
        Me.XrTableCell4.Text = "시험일자"
        Me.XrTableCell4.Weight = 1.0R
        '
        'XrTableCell5
        '
        Me.XrTableCell5.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrTableCell5.Dpi = 254.0!
        Me.XrTableCell5.Name = "XrTableCell5"
        Me.XrTableCell5.StyleName = "cstTableHeader"
        Me.XrTableCell5.StylePriority.UseBorders = False
        Me.XrTableCell5.Text = "시험구분"
        Me.XrTableCell5.Weight = 1.0R
        '
        'XrTableRow2
        '
        Me.XrTableRow2.Cells.AddRange(New DevExpress.XtraReports.UI.XRTableCell() {Me.xlMemberName, Me.xlMemberCode, Me.xlDiv, Me.xlRegDate, Me.xlExamDiv})
        Me.XrTableRow2.Dpi = 254.0!
        Me.XrTableRow2.Name = "XrTableRow2"
        Me.XrTableRow2.Weight = 1.0R
        '
        'xlMemberName
        '
        Me.xlMemberName.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlMemberName.Dpi = 254.0!
        Me.xlMemberName.Name = "xlMemberName"
        Me.xlMemberName.StyleName = "cstTableBody"
        Me.xlMemberName.StylePriority.UseBorders = False
        Me.xlMemberName.Weight = 1.0R
        '
        'xlMemberCode
        '
        Me.xlMemberCode.Dpi = 254.0!
        Me.xlMemberCode.Name = "xlMemberCode"
        Me.xlMemberCode.StyleName = "cstTableBody"
        Me.xlMemberCode.Weight = 1.0R
        '
        'xlDiv
        '
        Me.xlDiv.Dpi = 254.0!
        Me.xlDiv.Name = "xlDiv"
        Me.xlDiv.StyleName = "cstTableBody"
        Me.xlDiv.Weight = 1.0R
        '
        'xlRegDate
        '
        Me.xlRegDate.Dpi = 254.0!
        Me.xlRegDate.Name = "xlRegDate"
        Me.xlRegDate.StyleName = "cstTableBody"
        Me.xlRegDate.Weight = 1.0R
        '
        'xlExamDiv
        '
        Me.xlExamDiv.Dpi = 254.0!
        Me.xlExamDiv.Name = "xlExamDiv"
        Me.xlExamDiv.StyleName = "cstTableBody"
        Me.xlExamDiv.Weight = 1.0R
        '
        'xlReportTitle
        '
        Me.xlReportTitle.BorderColor = System.Drawing.Color.FromArgb(CType(CType(77, Byte), Integer), CType(CType(127, Byte), Integer), CType(CType(157, Byte), Integer))
        Me.xlReportTitle.Borders = CType((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlReportTitle.Dpi = 254.0!
        Me.xlReportTitle.LocationFloat = New DevExpress.Utils.PointFloat(20.31998!, 33.07082!)
        Me.xlReportTitle.Name = "xlReportTitle"
        Me.xlReportTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.xlReportTitle.SizeF = New System.Drawing.SizeF(2004.06!, 158.3266!)
        Me.xlReportTitle.StyleName = "cstHeader"
        Me.xlReportTitle.StylePriority.UseBorderColor = False
        Me.xlReportTitle.StylePriority.UseBorders = False
        Me.xlReportTitle.Text = "경찰공무원시험 REPORT"
        '
        'bnd1
        '
        Me.bnd1.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xl_1_RankTotal, Me.xl_1_AVE_All_Total, Me.xl_1_AVE_TOP10_Total, Me.xl_1_AVE_TOP30_Total, Me.xl_1_MyScoreTotal, Me.xl_1_AdjustTotal, Me.xl_1_AVE_All_05, Me.xl_1_AVE_TOP10_05, Me.xl_1_AVE_TOP30_05, Me.xl_1_MyScore05, Me.xl_1_Adjust05, Me.xl_1_Rank05, Me.xl_1_AVE_All_04, Me.xl_1_AVE_TOP10_04, Me.xl_1_AVE_TOP30_04, Me.xl_1_MyScore04, Me.xl_1_Adjust04, Me.xl_1_Rank04, Me.xl_1_AVE_All_03, Me.xl_1_AVE_TOP10_03, Me.xl_1_AVE_TOP30_03, Me.xl_1_MyScore03, Me.xl_1_Adjust03, Me.xl_1_Rank03, Me.xl_1_AVE_All_02, Me.xl_1_AVE_TOP10_02, Me.xl_1_AVE_TOP30_02, Me.xl_1_MyScore02, Me.xl_1_Adjust02, Me.xl_1_Rank02, Me.xl_1_AVE_All_01, Me.xl_1_AVE_TOP10_01, Me.xl_1_AVE_TOP30_01, Me.xl_1_MyScore01, Me.xl_1_Adjust01, Me.xl_1_SubjectName02, Me.xl_1_SubjectName03, Me.xl_1_SubjectName04, Me.xl_1_SubjectName05, Me.XrLabel7, Me.xl_1_Rank01, Me.XrLabel16, Me.XrLabel15, Me.XrLabel14, Me.XrLabel13, Me.XrLabel12, Me.xl_1_SubjectName01, Me.XrLabel10, Me.XrLabel6, Me.XrLabel4, Me.XrLabel3, Me.XrLabel2, Me.chtBnd1})
        Me.bnd1.HeightF = 331.25!
        Me.bnd1.Name = "bnd1"
        '
        'xl_1_RankTotal
        '
        Me.xl_1_RankTotal.LocationFloat = New DevExpress.Utils.PointFloat(216.17!, 268.0!)
        Me.xl_1_RankTotal.Name = "xl_1_RankTotal"
        Me.xl_1_RankTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_RankTotal.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_RankTotal.StyleName = "cstTableHeader"
        '
        'xl_1_AVE_All_Total
        '
        Me.xl_1_AVE_All_Total.LocationFloat = New DevExpress.Utils.PointFloat(271.17!, 268.0!)
        Me.xl_1_AVE_All_Total.Name = "xl_1_AVE_All_Total"
        Me.xl_1_AVE_All_Total.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_All_Total.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_All_Total.StyleName = "cstTableHeader"
        '
        'xl_1_AVE_TOP10_Total
        '
        Me.xl_1_AVE_TOP10_Total.LocationFloat = New DevExpress.Utils.PointFloat(326.17!, 268.0!)
        Me.xl_1_AVE_TOP10_Total.Name = "xl_1_AVE_TOP10_Total"
        Me.xl_1_AVE_TOP10_Total.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP10_Total.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP10_Total.StyleName = "cstTableHeader"
        '
        'xl_1_AVE_TOP30_Total
        '
        Me.xl_1_AVE_TOP30_Total.LocationFloat = New DevExpress.Utils.PointFloat(381.17!, 268.0!)
        Me.xl_1_AVE_TOP30_Total.Name = "xl_1_AVE_TOP30_Total"
        Me.xl_1_AVE_TOP30_Total.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP30_Total.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP30_Total.StyleName = "cstTableHeader"
        '
        'xl_1_MyScoreTotal
        '
        Me.xl_1_MyScoreTotal.LocationFloat = New DevExpress.Utils.PointFloat(106.17!, 268.0!)
        Me.xl_1_MyScoreTotal.Name = "xl_1_MyScoreTotal"
        Me.xl_1_MyScoreTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_MyScoreTotal.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_MyScoreTotal.StyleName = "cstTableHeader"
        '
        'xl_1_AdjustTotal
        '
        Me.xl_1_AdjustTotal.LocationFloat = New DevExpress.Utils.PointFloat(161.17!, 268.0!)
        Me.xl_1_AdjustTotal.Name = "xl_1_AdjustTotal"
        Me.xl_1_AdjustTotal.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AdjustTotal.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AdjustTotal.StyleName = "cstTableHeader"
        '
        'xl_1_AVE_All_05
        '
        Me.xl_1_AVE_All_05.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_All_05.LocationFloat = New DevExpress.Utils.PointFloat(271.17!, 236.0!)
        Me.xl_1_AVE_All_05.Name = "xl_1_AVE_All_05"
        Me.xl_1_AVE_All_05.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_All_05.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_All_05.StyleName = "cstTableBody"
        Me.xl_1_AVE_All_05.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP10_05
        '
        Me.xl_1_AVE_TOP10_05.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_TOP10_05.LocationFloat = New DevExpress.Utils.PointFloat(326.17!, 236.0!)
        Me.xl_1_AVE_TOP10_05.Name = "xl_1_AVE_TOP10_05"
        Me.xl_1_AVE_TOP10_05.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP10_05.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP10_05.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP10_05.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP30_05
        '
        Me.xl_1_AVE_TOP30_05.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_TOP30_05.LocationFloat = New DevExpress.Utils.PointFloat(381.17!, 236.0!)
        Me.xl_1_AVE_TOP30_05.Name = "xl_1_AVE_TOP30_05"
        Me.xl_1_AVE_TOP30_05.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP30_05.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP30_05.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP30_05.StylePriority.UseBackColor = False
        '
        'xl_1_MyScore05
        '
        Me.xl_1_MyScore05.BackColor = System.Drawing.Color.Empty
        Me.xl_1_MyScore05.LocationFloat = New DevExpress.Utils.PointFloat(106.17!, 236.0!)
        Me.xl_1_MyScore05.Name = "xl_1_MyScore05"
        Me.xl_1_MyScore05.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_MyScore05.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_MyScore05.StyleName = "cstTableBody"
        Me.xl_1_MyScore05.StylePriority.UseBackColor = False
        '
        'xl_1_Adjust05
        '
        Me.xl_1_Adjust05.BackColor = System.Drawing.Color.Empty
        Me.xl_1_Adjust05.LocationFloat = New DevExpress.Utils.PointFloat(161.17!, 236.0!)
        Me.xl_1_Adjust05.Name = "xl_1_Adjust05"
        Me.xl_1_Adjust05.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Adjust05.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Adjust05.StyleName = "cstTableBody"
        Me.xl_1_Adjust05.StylePriority.UseBackColor = False
        '
        'xl_1_Rank05
        '
        Me.xl_1_Rank05.BackColor = System.Drawing.Color.Empty
        Me.xl_1_Rank05.LocationFloat = New DevExpress.Utils.PointFloat(216.17!, 236.0!)
        Me.xl_1_Rank05.Name = "xl_1_Rank05"
        Me.xl_1_Rank05.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Rank05.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Rank05.StyleName = "cstTableBody"
        Me.xl_1_Rank05.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_All_04
        '
        Me.xl_1_AVE_All_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_AVE_All_04.LocationFloat = New DevExpress.Utils.PointFloat(271.17!, 204.0!)
        Me.xl_1_AVE_All_04.Name = "xl_1_AVE_All_04"
        Me.xl_1_AVE_All_04.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_All_04.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_All_04.StyleName = "cstTableBody"
        Me.xl_1_AVE_All_04.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP10_04
        '
        Me.xl_1_AVE_TOP10_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_AVE_TOP10_04.LocationFloat = New DevExpress.Utils.PointFloat(326.17!, 204.0!)
        Me.xl_1_AVE_TOP10_04.Name = "xl_1_AVE_TOP10_04"
        Me.xl_1_AVE_TOP10_04.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP10_04.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP10_04.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP10_04.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP30_04
        '
        Me.xl_1_AVE_TOP30_04.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_AVE_TOP30_04.LocationFloat = New DevExpress.Utils.PointFloat(381.17!, 204.0!)
        Me.xl_1_AVE_TOP30_04.Name = "xl_1_AVE_TOP30_04"
        Me.xl_1_AVE_TOP30_04.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP30_04.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP30_04.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP30_04.StylePriority.UseBackColor = False
        '
        'xl_1_MyScore04
        '
        Me.xl_1_MyScore04.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_MyScore04.LocationFloat = New DevExpress.Utils.PointFloat(106.17!, 204.0!)
        Me.xl_1_MyScore04.Name = "xl_1_MyScore04"
        Me.xl_1_MyScore04.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_MyScore04.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_MyScore04.StyleName = "cstTableBody"
        Me.xl_1_MyScore04.StylePriority.UseBackColor = False
        '
        'xl_1_Adjust04
        '
        Me.xl_1_Adjust04.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_Adjust04.LocationFloat = New DevExpress.Utils.PointFloat(161.17!, 204.0!)
        Me.xl_1_Adjust04.Name = "xl_1_Adjust04"
        Me.xl_1_Adjust04.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Adjust04.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Adjust04.StyleName = "cstTableBody"
        Me.xl_1_Adjust04.StylePriority.UseBackColor = False
        '
        'xl_1_Rank04
        '
        Me.xl_1_Rank04.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_Rank04.LocationFloat = New DevExpress.Utils.PointFloat(216.17!, 204.0!)
        Me.xl_1_Rank04.Name = "xl_1_Rank04"
        Me.xl_1_Rank04.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Rank04.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Rank04.StyleName = "cstTableBody"
        Me.xl_1_Rank04.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_All_03
        '
        Me.xl_1_AVE_All_03.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_All_03.LocationFloat = New DevExpress.Utils.PointFloat(271.17!, 172.0!)
        Me.xl_1_AVE_All_03.Name = "xl_1_AVE_All_03"
        Me.xl_1_AVE_All_03.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_All_03.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_All_03.StyleName = "cstTableBody"
        Me.xl_1_AVE_All_03.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP10_03
        '
        Me.xl_1_AVE_TOP10_03.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_TOP10_03.LocationFloat = New DevExpress.Utils.PointFloat(326.17!, 172.0!)
        Me.xl_1_AVE_TOP10_03.Name = "xl_1_AVE_TOP10_03"
        Me.xl_1_AVE_TOP10_03.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP10_03.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP10_03.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP10_03.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP30_03
        '
        Me.xl_1_AVE_TOP30_03.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_TOP30_03.LocationFloat = New DevExpress.Utils.PointFloat(381.17!, 172.0!)
        Me.xl_1_AVE_TOP30_03.Name = "xl_1_AVE_TOP30_03"
        Me.xl_1_AVE_TOP30_03.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP30_03.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP30_03.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP30_03.StylePriority.UseBackColor = False
        '
        'xl_1_MyScore03
        '
        Me.xl_1_MyScore03.BackColor = System.Drawing.Color.Empty
        Me.xl_1_MyScore03.LocationFloat = New DevExpress.Utils.PointFloat(106.17!, 172.0!)
        Me.xl_1_MyScore03.Name = "xl_1_MyScore03"
        Me.xl_1_MyScore03.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_MyScore03.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_MyScore03.StyleName = "cstTableBody"
        Me.xl_1_MyScore03.StylePriority.UseBackColor = False
        '
        'xl_1_Adjust03
        '
        Me.xl_1_Adjust03.BackColor = System.Drawing.Color.Empty
        Me.xl_1_Adjust03.LocationFloat = New DevExpress.Utils.PointFloat(161.17!, 172.0!)
        Me.xl_1_Adjust03.Name = "xl_1_Adjust03"
        Me.xl_1_Adjust03.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Adjust03.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Adjust03.StyleName = "cstTableBody"
        Me.xl_1_Adjust03.StylePriority.UseBackColor = False
        '
        'xl_1_Rank03
        '
        Me.xl_1_Rank03.BackColor = System.Drawing.Color.Empty
        Me.xl_1_Rank03.LocationFloat = New DevExpress.Utils.PointFloat(216.17!, 172.0!)
        Me.xl_1_Rank03.Name = "xl_1_Rank03"
        Me.xl_1_Rank03.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Rank03.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Rank03.StyleName = "cstTableBody"
        Me.xl_1_Rank03.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_All_02
        '
        Me.xl_1_AVE_All_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_AVE_All_02.LocationFloat = New DevExpress.Utils.PointFloat(271.17!, 140.0!)
        Me.xl_1_AVE_All_02.Name = "xl_1_AVE_All_02"
        Me.xl_1_AVE_All_02.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_All_02.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_All_02.StyleName = "cstTableBody"
        Me.xl_1_AVE_All_02.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP10_02
        '
        Me.xl_1_AVE_TOP10_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_AVE_TOP10_02.LocationFloat = New DevExpress.Utils.PointFloat(326.17!, 140.0!)
        Me.xl_1_AVE_TOP10_02.Name = "xl_1_AVE_TOP10_02"
        Me.xl_1_AVE_TOP10_02.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP10_02.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP10_02.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP10_02.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP30_02
        '
        Me.xl_1_AVE_TOP30_02.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_AVE_TOP30_02.LocationFloat = New DevExpress.Utils.PointFloat(381.17!, 140.0!)
        Me.xl_1_AVE_TOP30_02.Name = "xl_1_AVE_TOP30_02"
        Me.xl_1_AVE_TOP30_02.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP30_02.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP30_02.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP30_02.StylePriority.UseBackColor = False
        '
        'xl_1_MyScore02
        '
        Me.xl_1_MyScore02.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_MyScore02.LocationFloat = New DevExpress.Utils.PointFloat(106.17!, 140.0!)
        Me.xl_1_MyScore02.Name = "xl_1_MyScore02"
        Me.xl_1_MyScore02.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_MyScore02.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_MyScore02.StyleName = "cstTableBody"
        Me.xl_1_MyScore02.StylePriority.UseBackColor = False
        '
        'xl_1_Adjust02
        '
        Me.xl_1_Adjust02.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_Adjust02.LocationFloat = New DevExpress.Utils.PointFloat(161.17!, 140.0!)
        Me.xl_1_Adjust02.Name = "xl_1_Adjust02"
        Me.xl_1_Adjust02.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Adjust02.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Adjust02.StyleName = "cstTableBody"
        Me.xl_1_Adjust02.StylePriority.UseBackColor = False
        '
        'xl_1_Rank02
        '
        Me.xl_1_Rank02.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(236, Byte), Integer), CType(CType(234, Byte), Integer))
        Me.xl_1_Rank02.LocationFloat = New DevExpress.Utils.PointFloat(216.17!, 140.0!)
        Me.xl_1_Rank02.Name = "xl_1_Rank02"
        Me.xl_1_Rank02.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Rank02.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Rank02.StyleName = "cstTableBody"
        Me.xl_1_Rank02.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_All_01
        '
        Me.xl_1_AVE_All_01.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_All_01.LocationFloat = New DevExpress.Utils.PointFloat(271.17!, 108.0!)
        Me.xl_1_AVE_All_01.Name = "xl_1_AVE_All_01"
        Me.xl_1_AVE_All_01.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_All_01.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_All_01.StyleName = "cstTableBody"
        Me.xl_1_AVE_All_01.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP10_01
        '
        Me.xl_1_AVE_TOP10_01.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_TOP10_01.LocationFloat = New DevExpress.Utils.PointFloat(326.17!, 108.0!)
        Me.xl_1_AVE_TOP10_01.Name = "xl_1_AVE_TOP10_01"
        Me.xl_1_AVE_TOP10_01.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP10_01.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP10_01.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP10_01.StylePriority.UseBackColor = False
        '
        'xl_1_AVE_TOP30_01
        '
        Me.xl_1_AVE_TOP30_01.BackColor = System.Drawing.Color.Empty
        Me.xl_1_AVE_TOP30_01.LocationFloat = New DevExpress.Utils.PointFloat(381.17!, 108.0!)
        Me.xl_1_AVE_TOP30_01.Name = "xl_1_AVE_TOP30_01"
        Me.xl_1_AVE_TOP30_01.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_AVE_TOP30_01.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_AVE_TOP30_01.StyleName = "cstTableBody"
        Me.xl_1_AVE_TOP30_01.StylePriority.UseBackColor = False
        '
        'xl_1_MyScore01
        '
        Me.xl_1_MyScore01.BackColor = System.Drawing.Color.Empty
        Me.xl_1_MyScore01.LocationFloat = New DevExpress.Utils.PointFloat(106.17!, 108.0!)
        Me.xl_1_MyScore01.Name = "xl_1_MyScore01"
        Me.xl_1_MyScore01.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_MyScore01.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_MyScore01.StyleName = "cstTableBody"
        Me.xl_1_MyScore01.StylePriority.UseBackColor = False
        '
        'xl_1_Adjust01
        '
        Me.xl_1_Adjust01.BackColor = System.Drawing.Color.Empty
        Me.xl_1_Adjust01.LocationFloat = New DevExpress.Utils.PointFloat(161.17!, 108.0!)
        Me.xl_1_Adjust01.Name = "xl_1_Adjust01"
        Me.xl_1_Adjust01.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Adjust01.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Adjust01.StyleName = "cstTableBody"
        Me.xl_1_Adjust01.StylePriority.UseBackColor = False
        '
        'xl_1_SubjectName02
        '
        Me.xl_1_SubjectName02.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xl_1_SubjectName02.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.xl_1_SubjectName02.LocationFloat = New DevExpress.Utils.PointFloat(7.999992!, 140.0!)
        Me.xl_1_SubjectName02.Name = "xl_1_SubjectName02"
        Me.xl_1_SubjectName02.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_SubjectName02.SizeF = New System.Drawing.SizeF(98.17!, 32.0!)
        Me.xl_1_SubjectName02.StyleName = "cstTableBody"
        Me.xl_1_SubjectName02.StylePriority.UseBorders = False
        Me.xl_1_SubjectName02.StylePriority.UseForeColor = False
        Me.xl_1_SubjectName02.Text = "한국사"
        '
        'xl_1_SubjectName03
        '
        Me.xl_1_SubjectName03.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xl_1_SubjectName03.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.xl_1_SubjectName03.LocationFloat = New DevExpress.Utils.PointFloat(7.999992!, 172.0!)
        Me.xl_1_SubjectName03.Name = "xl_1_SubjectName03"
        Me.xl_1_SubjectName03.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_SubjectName03.SizeF = New System.Drawing.SizeF(98.17!, 32.0!)
        Me.xl_1_SubjectName03.StyleName = "cstTableBody"
        Me.xl_1_SubjectName03.StylePriority.UseBorders = False
        Me.xl_1_SubjectName03.StylePriority.UseForeColor = False
        Me.xl_1_SubjectName03.Text = "선택1"
        '
        'xl_1_SubjectName04
        '
        Me.xl_1_SubjectName04.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xl_1_SubjectName04.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.xl_1_SubjectName04.LocationFloat = New DevExpress.Utils.PointFloat(7.999992!, 204.0!)
        Me.xl_1_SubjectName04.Name = "xl_1_SubjectName04"
        Me.xl_1_SubjectName04.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_SubjectName04.SizeF = New System.Drawing.SizeF(98.17!, 32.0!)
        Me.xl_1_SubjectName04.StyleName = "cstTableBody"
        Me.xl_1_SubjectName04.StylePriority.UseBorders = False
        Me.xl_1_SubjectName04.StylePriority.UseForeColor = False
        Me.xl_1_SubjectName04.Text = "선택2"
        '
        'xl_1_SubjectName05
        '
        Me.xl_1_SubjectName05.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xl_1_SubjectName05.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.xl_1_SubjectName05.LocationFloat = New DevExpress.Utils.PointFloat(7.999992!, 236.0!)
        Me.xl_1_SubjectName05.Name = "xl_1_SubjectName05"
        Me.xl_1_SubjectName05.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_SubjectName05.SizeF = New System.Drawing.SizeF(98.17!, 32.0!)
        Me.xl_1_SubjectName05.StyleName = "cstTableBody"
        Me.xl_1_SubjectName05.StylePriority.UseBorders = False
        Me.xl_1_SubjectName05.StylePriority.UseForeColor = False
        Me.xl_1_SubjectName05.Text = "선택3"
        '
        'XrLabel7
        '
        Me.XrLabel7.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel7.LocationFloat = New DevExpress.Utils.PointFloat(7.999992!, 268.0!)
        Me.XrLabel7.Name = "XrLabel7"
        Me.XrLabel7.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel7.SizeF = New System.Drawing.SizeF(98.17!, 32.0!)
        Me.XrLabel7.StyleName = "cstTableHeader"
        Me.XrLabel7.StylePriority.UseBorders = False
        Me.XrLabel7.Text = "총점(평균)"
        '
        'xl_1_Rank01
        '
        Me.xl_1_Rank01.BackColor = System.Drawing.Color.Empty
        Me.xl_1_Rank01.LocationFloat = New DevExpress.Utils.PointFloat(216.17!, 108.0!)
        Me.xl_1_Rank01.Name = "xl_1_Rank01"
        Me.xl_1_Rank01.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_Rank01.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.xl_1_Rank01.StyleName = "cstTableBody"
        Me.xl_1_Rank01.StylePriority.UseBackColor = False
        '
        'XrLabel16
        '
        Me.XrLabel16.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.XrLabel16.LocationFloat = New DevExpress.Utils.PointFloat(161.1665!, 76.0!)
        Me.XrLabel16.Name = "XrLabel16"
        Me.XrLabel16.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel16.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.XrLabel16.StyleName = "cstTableBody"
        Me.XrLabel16.Text = "조정점수"
        '
        'XrLabel15
        '
        Me.XrLabel15.LocationFloat = New DevExpress.Utils.PointFloat(216.1665!, 76.0!)
        Me.XrLabel15.Name = "XrLabel15"
        Me.XrLabel15.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel15.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.XrLabel15.StyleName = "cstTableBody"
        Me.XrLabel15.Text = "석차"
        '
        'XrLabel14
        '
        Me.XrLabel14.LocationFloat = New DevExpress.Utils.PointFloat(271.1665!, 76.0!)
        Me.XrLabel14.Name = "XrLabel14"
        Me.XrLabel14.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel14.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.XrLabel14.StyleName = "cstTableBody"
        Me.XrLabel14.Text = "전체"
        '
        'XrLabel13
        '
        Me.XrLabel13.LocationFloat = New DevExpress.Utils.PointFloat(326.1665!, 76.0!)
        Me.XrLabel13.Name = "XrLabel13"
        Me.XrLabel13.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel13.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.XrLabel13.StyleName = "cstTableBody"
        Me.XrLabel13.Text = "상위10%"
        '
        'XrLabel12
        '
        Me.XrLabel12.LocationFloat = New DevExpress.Utils.PointFloat(381.1665!, 76.0!)
        Me.XrLabel12.Name = "XrLabel12"
        Me.XrLabel12.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel12.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.XrLabel12.StyleName = "cstTableBody"
        Me.XrLabel12.Text = "상위30%"
        '
        'xl_1_SubjectName01
        '
        Me.xl_1_SubjectName01.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Left Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xl_1_SubjectName01.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.xl_1_SubjectName01.LocationFloat = New DevExpress.Utils.PointFloat(7.999992!, 108.0!)
        Me.xl_1_SubjectName01.Name = "xl_1_SubjectName01"
        Me.xl_1_SubjectName01.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xl_1_SubjectName01.SizeF = New System.Drawing.SizeF(98.17!, 32.0!)
        Me.xl_1_SubjectName01.StyleName = "cstTableBody"
        Me.xl_1_SubjectName01.StylePriority.UseBorders = False
        Me.xl_1_SubjectName01.StylePriority.UseForeColor = False
        Me.xl_1_SubjectName01.Text = "영어"
        '
        'XrLabel10
        '
        Me.XrLabel10.LocationFloat = New DevExpress.Utils.PointFloat(106.1665!, 76.0!)
        Me.XrLabel10.Name = "XrLabel10"
        Me.XrLabel10.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel10.SizeF = New System.Drawing.SizeF(55.0!, 32.0!)
        Me.XrLabel10.StyleName = "cstTableBody"
        Me.XrLabel10.Text = "원점수"
        '
        'XrLabel6
        '
        Me.XrLabel6.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(271.1665!, 53.0!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(165.0!, 23.0!)
        Me.XrLabel6.StyleName = "cstTableBody"
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.Text = "평균성적"
        '
        'XrLabel4
        '
        Me.XrLabel4.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(106.1665!, 53.0!)
        Me.XrLabel4.Name = "XrLabel4"
        Me.XrLabel4.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel4.SizeF = New System.Drawing.SizeF(165.0!, 23.0!)
        Me.XrLabel4.StyleName = "cstTableBody"
        Me.XrLabel4.StylePriority.UseBorders = False
        Me.XrLabel4.Text = "내성적"
        '
        'XrLabel3
        '
        Me.XrLabel3.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrLabel3.LocationFloat = New DevExpress.Utils.PointFloat(7.999992!, 53.0!)
        Me.XrLabel3.Name = "XrLabel3"
        Me.XrLabel3.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel3.SizeF = New System.Drawing.SizeF(98.16647!, 55.0!)
        Me.XrLabel3.StyleName = "cstTableBody"
        Me.XrLabel3.StylePriority.UseBorders = False
        Me.XrLabel3.StylePriority.UseBorderWidth = False
        Me.XrLabel3.Text = "과목명"
        '
        'XrLabel2
        '
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(8.0!, 20.0!)
        Me.XrLabel2.Name = "XrLabel2"
        Me.XrLabel2.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel2.SizeF = New System.Drawing.SizeF(200.0!, 23.0!)
        Me.XrLabel2.StyleName = "cstSubTitle"
        Me.XrLabel2.StylePriority.UseBorders = False
        Me.XrLabel2.Text = "성적분석"
        '
        'chtBnd1
        '
        Me.chtBnd1.BorderColor = System.Drawing.Color.Black
        Me.chtBnd1.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        RadarDiagram3.AxisY.Tickmarks.MinorVisible = False
        RadarDiagram3.AxisY.Tickmarks.Visible = False
        RadarDiagram3.AxisY.VisualRange.Auto = False
        RadarDiagram3.AxisY.VisualRange.MaxValueSerializable = "80"
        RadarDiagram3.AxisY.VisualRange.MinValueSerializable = "0"
        RadarDiagram3.AxisY.WholeRange.Auto = False
        RadarDiagram3.AxisY.WholeRange.MaxValueSerializable = "80"
        RadarDiagram3.AxisY.WholeRange.MinValueSerializable = "0"
        RadarDiagram3.DrawingStyle = DevExpress.XtraCharts.RadarDiagramDrawingStyle.Polygon
        RadarDiagram3.RotationDirection = DevExpress.XtraCharts.RadarDiagramRotationDirection.Counterclockwise
        Me.chtBnd1.Diagram = RadarDiagram3
        Me.chtBnd1.Legend.AlignmentHorizontal = DevExpress.XtraCharts.LegendAlignmentHorizontal.Center
        Me.chtBnd1.Legend.AlignmentVertical = DevExpress.XtraCharts.LegendAlignmentVertical.TopOutside
        Me.chtBnd1.Legend.Border.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.chtBnd1.Legend.Direction = DevExpress.XtraCharts.LegendDirection.LeftToRight
        Me.chtBnd1.Legend.MarkerSize = New System.Drawing.Size(30, 16)
        Me.chtBnd1.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        Me.chtBnd1.LocationFloat = New DevExpress.Utils.PointFloat(436.17!, 52.99997!)
        Me.chtBnd1.Name = "chtBnd1"
        Series1.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series1.Name = "내점수"
        Series1.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint1, SeriesPoint2, SeriesPoint3, SeriesPoint4, SeriesPoint5})
        RadarLineSeriesView1.Color = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(80, Byte), Integer), CType(CType(77, Byte), Integer))
        RadarLineSeriesView1.LineMarkerOptions.Size = 5
        Series1.View = RadarLineSeriesView1
        Series2.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series2.Name = "전체평균"
        Series2.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint6, SeriesPoint7, SeriesPoint8, SeriesPoint9, SeriesPoint10})
        RadarLineSeriesView2.Color = System.Drawing.Color.FromArgb(CType(CType(79, Byte), Integer), CType(CType(129, Byte), Integer), CType(CType(189, Byte), Integer))
        RadarLineSeriesView2.LineMarkerOptions.Size = 20
        RadarLineSeriesView2.MarkerVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series2.View = RadarLineSeriesView2
        Me.chtBnd1.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series1, Series2}
        Me.chtBnd1.SizeF = New System.Drawing.SizeF(360.83!, 247.0!)
        Me.chtBnd1.StylePriority.UseBorders = False
        '
        'bnd2
        '
        Me.bnd2.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel8, Me.XrShape2, Me.XrLabel120, Me.chtBnd2, Me.XrLabel5, Me.XrShape1})
        Me.bnd2.HeightF = 414.4166!
        Me.bnd2.Name = "bnd2"
        '
        'XrLabel8
        '
        Me.XrLabel8.BackColor = System.Drawing.Color.Empty
        Me.XrLabel8.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel8.LocationFloat = New DevExpress.Utils.PointFloat(571.3752!, 20.0!)
        Me.XrLabel8.Name = "XrLabel8"
        Me.XrLabel8.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel8.SizeF = New System.Drawing.SizeF(85.21008!, 23.0!)
        Me.XrLabel8.StyleName = "cstTableBody"
        Me.XrLabel8.StylePriority.UseBackColor = False
        Me.XrLabel8.StylePriority.UseBorders = False
        Me.XrLabel8.StylePriority.UseTextAlignment = False
        Me.XrLabel8.Text = "  내 점수"
        Me.XrLabel8.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrShape2
        '
        Me.XrShape2.FillColor = System.Drawing.Color.Lime
        Me.XrShape2.LocationFloat = New DevExpress.Utils.PointFloat(548.3752!, 20.0!)
        Me.XrShape2.Name = "XrShape2"
        Me.XrShape2.Shape = ShapeRectangle1
        Me.XrShape2.SizeF = New System.Drawing.SizeF(23.0!, 23.0!)
        '
        'XrLabel120
        '
        Me.XrLabel120.LocationFloat = New DevExpress.Utils.PointFloat(8.0!, 20.0!)
        Me.XrLabel120.Name = "XrLabel120"
        Me.XrLabel120.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel120.SizeF = New System.Drawing.SizeF(155.7996!, 23.0!)
        Me.XrLabel120.StyleName = "cstSubTitle"
        Me.XrLabel120.Text = "점수대별 인원분포"
        '
        'chtBnd2
        '
        Me.chtBnd2.BorderColor = System.Drawing.Color.Black
        Me.chtBnd2.Borders = DevExpress.XtraPrinting.BorderSide.None
        XYDiagram1.AxisX.Tickmarks.MinorVisible = False
        XYDiagram1.AxisX.Tickmarks.Visible = False
        XYDiagram1.AxisX.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        XYDiagram1.AxisX.VisibleInPanesSerializable = "-1"
        XYDiagram1.AxisX.WholeRange.Auto = False
        XYDiagram1.AxisX.WholeRange.MaxValueSerializable = "100"
        XYDiagram1.AxisX.WholeRange.MinValueSerializable = "0"
        XYDiagram1.AxisY.GridLines.Color = System.Drawing.Color.Black
        XYDiagram1.AxisY.Tickmarks.MinorVisible = False
        XYDiagram1.AxisY.Tickmarks.Visible = False
        XYDiagram1.AxisY.Visibility = DevExpress.Utils.DefaultBoolean.[True]
        XYDiagram1.AxisY.VisibleInPanesSerializable = "-1"
        XYDiagram1.AxisY.WholeRange.Auto = False
        XYDiagram1.AxisY.WholeRange.AutoSideMargins = False
        XYDiagram1.AxisY.WholeRange.MaxValueSerializable = "70"
        XYDiagram1.AxisY.WholeRange.MinValueSerializable = "0"
        XYDiagram1.AxisY.WholeRange.SideMarginsValue = 0.0R
        XYDiagram1.DefaultPane.BackColor = System.Drawing.Color.FromArgb(CType(CType(250, Byte), Integer), CType(CType(239, Byte), Integer), CType(CType(234, Byte), Integer))
        XYDiagram1.DefaultPane.EnableAxisXScrolling = DevExpress.Utils.DefaultBoolean.[False]
        XYDiagram1.DefaultPane.EnableAxisXZooming = DevExpress.Utils.DefaultBoolean.[False]
        XYDiagram1.DefaultPane.EnableAxisYScrolling = DevExpress.Utils.DefaultBoolean.[False]
        XYDiagram1.DefaultPane.EnableAxisYZooming = DevExpress.Utils.DefaultBoolean.[False]
        Me.chtBnd2.Diagram = XYDiagram1
        Me.chtBnd2.Legend.Visibility = DevExpress.Utils.DefaultBoolean.[False]
        Me.chtBnd2.LocationFloat = New DevExpress.Utils.PointFloat(20.31997!, 53.0!)
        Me.chtBnd2.Name = "chtBnd2"
        Series3.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series3.Name = "Series 1"
        Series3.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint11, SeriesPoint12, SeriesPoint13, SeriesPoint14, SeriesPoint15, SeriesPoint16, SeriesPoint17, SeriesPoint18, SeriesPoint19, SeriesPoint20, SeriesPoint21, SeriesPoint22})
        SideBySideBarSeriesView2.BarWidth = 5.0R
        Series3.View = SideBySideBarSeriesView2
        Series4.LabelsVisibility = DevExpress.Utils.DefaultBoolean.[False]
        Series4.Name = "Series 2"
        Series4.Points.AddRange(New DevExpress.XtraCharts.SeriesPoint() {SeriesPoint23, SeriesPoint24, SeriesPoint25, SeriesPoint26, SeriesPoint27, SeriesPoint28, SeriesPoint29, SeriesPoint30, SeriesPoint31, SeriesPoint32, SeriesPoint33})
        Series4.View = Line1
        Me.chtBnd2.SeriesSerializable = New DevExpress.XtraCharts.Series() {Series3, Series4}
        Me.chtBnd2.SizeF = New System.Drawing.SizeF(770.5553!, 303.0833!)
        '
        'XrLabel5
        '
        Me.XrLabel5.BackColor = System.Drawing.Color.Empty
        Me.XrLabel5.Borders = DevExpress.XtraPrinting.BorderSide.None
        Me.XrLabel5.LocationFloat = New DevExpress.Utils.PointFloat(705.6652!, 20.0!)
        Me.XrLabel5.Name = "XrLabel5"
        Me.XrLabel5.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel5.SizeF = New System.Drawing.SizeF(85.21008!, 23.0!)
        Me.XrLabel5.StyleName = "cstTableBody"
        Me.XrLabel5.StylePriority.UseBackColor = False
        Me.XrLabel5.StylePriority.UseBorders = False
        Me.XrLabel5.StylePriority.UseTextAlignment = False
        Me.XrLabel5.Text = "  평균점수"
        Me.XrLabel5.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'XrShape1
        '
        Me.XrShape1.FillColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.XrShape1.LocationFloat = New DevExpress.Utils.PointFloat(682.6654!, 20.0!)
        Me.XrShape1.Name = "XrShape1"
        Me.XrShape1.Shape = ShapeRectangle2
        Me.XrShape1.SizeF = New System.Drawing.SizeF(23.0!, 23.0!)
        '
        'bnd3
        '
        Me.bnd3.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrLabel44})
        Me.bnd3.HeightF = 291.2917!
        Me.bnd3.KeepTogether = True
        Me.bnd3.Name = "bnd3"
        '
        'XrLabel44
        '
        Me.XrLabel44.LocationFloat = New DevExpress.Utils.PointFloat(8.0!, 20.0!)
        Me.XrLabel44.Name = "XrLabel44"
        Me.XrLabel44.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel44.SizeF = New System.Drawing.SizeF(155.7996!, 23.0!)
        Me.XrLabel44.StyleName = "cstSubTitle"
        Me.XrLabel44.Text = "문항분석"
        '
        'TopMargin
        '
        Me.TopMargin.Dpi = 254.0!
        Me.TopMargin.HeightF = 66.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'BottomMargin
        '
        Me.BottomMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.XrPageInfo1})
        Me.BottomMargin.Dpi = 254.0!
        Me.BottomMargin.HeightF = 107.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 254.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'XrPageInfo1
        '
        Me.XrPageInfo1.Dpi = 254.0!
        Me.XrPageInfo1.LocationFloat = New DevExpress.Utils.PointFloat(1733.97!, 22.86004!)
        Me.XrPageInfo1.Name = "XrPageInfo1"
        Me.XrPageInfo1.Padding = New DevExpress.XtraPrinting.PaddingInfo(5, 5, 0, 0, 254.0!)
        Me.XrPageInfo1.SizeF = New System.Drawing.SizeF(254.0!, 58.42!)
        Me.XrPageInfo1.StylePriority.UseTextAlignment = False
        Me.XrPageInfo1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleRight
        '
        'cstSubSubTitle
        '
        Me.cstSubSubTitle.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cstSubSubTitle.Name = "cstSubSubTitle"
        Me.cstSubSubTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleLeft
        '
        'CaldaTiaMemberReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.DefaultPrinterSettingsUsing.UsePaperKind = True
        Me.DesignerOptions.ShowDesignerHints = False
        Me.DesignerOptions.ShowExportWarnings = False
        Me.DesignerOptions.ShowPrintingWarnings = False
        Me.DisplayName = "Report"
        Me.Dpi = 254.0!
        Me.Margins = New System.Drawing.Printing.Margins(21, 24, 66, 107)
        Me.PageHeight = 2970
        Me.PageWidth = 2100
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.ReportUnit = DevExpress.XtraReports.UI.ReportUnit.TenthsOfAMillimeter
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.StyleSheet.AddRange(New DevExpress.XtraReports.UI.XRControlStyle() {Me.cstHeader, Me.cstSubTitle, Me.cstTableHeader, Me.cstTableBody, Me.cstSubSubTitle})
        Me.Version = "15.1"
        CType(Me.XrTable1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RadarDiagram3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RadarLineSeriesView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(RadarLineSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtBnd1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(XYDiagram1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(SideBySideBarSeriesView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Line1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Series4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chtBnd2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericChartRangeControlClient1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
End Class
