<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RegularExampleAnswerReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport은 구성 요소 목록을 정리하는 데 사용되는 Dispose 메서드를 재정의합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Designer에 필요합니다.
    Private components As System.ComponentModel.IContainer

    '참고: 다음 프로시저는 Designer에 필요합니다.
    '수정하려면 Designer를 사용하여 수정합니다.
    '코드 편집기를 사용하여 수정하지 마십시오.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Detail = New DevExpress.XtraReports.UI.DetailBand()
        Me.WinControlContainer1 = New DevExpress.XtraReports.UI.WinControlContainer()
        Me.gcAnswerTable = New DevExpress.XtraGrid.GridControl()
        Me.gvAnswerTable = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridView()
        Me.GridBand1 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.BandedGridColumn3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand2 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.gcAnswer1 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gcAnswer2 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gcAnswer3 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gcAnswer4 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gcAnswer5 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gcAnswer6 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gcAnswer7 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.gridBand3 = New DevExpress.XtraGrid.Views.BandedGrid.GridBand()
        Me.BandedGridColumn11 = New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn()
        Me.TopMargin = New DevExpress.XtraReports.UI.TopMarginBand()
        Me.xlScore = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel1 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlExamTitle = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel2 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlRegDate = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlMemberCount = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel4 = New DevExpress.XtraReports.UI.XRLabel()
        Me.xlSubjectName = New DevExpress.XtraReports.UI.XRLabel()
        Me.XrLabel6 = New DevExpress.XtraReports.UI.XRLabel()
        Me.BottomMargin = New DevExpress.XtraReports.UI.BottomMarginBand()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        CType(Me.gcAnswerTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gvAnswerTable, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me, System.ComponentModel.ISupportInitialize).BeginInit()
        '
        'Detail
        '
        Me.Detail.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.WinControlContainer1})
        Me.Detail.HeightF = 973.9583!
        Me.Detail.Name = "Detail"
        Me.Detail.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.Detail.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'WinControlContainer1
        '
        Me.WinControlContainer1.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 0.0!)
        Me.WinControlContainer1.Name = "WinControlContainer1"
        Me.WinControlContainer1.SizeF = New System.Drawing.SizeF(787.0!, 953.9583!)
        Me.WinControlContainer1.WinControl = Me.gcAnswerTable
        '
        'gcAnswerTable
        '
        Me.gcAnswerTable.Location = New System.Drawing.Point(208, 40)
        Me.gcAnswerTable.MainView = Me.gvAnswerTable
        Me.gcAnswerTable.Name = "gcAnswerTable"
        Me.gcAnswerTable.Size = New System.Drawing.Size(756, 916)
        Me.gcAnswerTable.TabIndex = 57
        Me.gcAnswerTable.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.gvAnswerTable})
        '
        'gvAnswerTable
        '
        Me.gvAnswerTable.Bands.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.GridBand() {Me.GridBand1, Me.gridBand2, Me.gridBand3})
        Me.gvAnswerTable.Columns.AddRange(New DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn() {Me.BandedGridColumn1, Me.BandedGridColumn2, Me.BandedGridColumn3, Me.gcAnswer1, Me.gcAnswer2, Me.gcAnswer3, Me.gcAnswer4, Me.gcAnswer5, Me.gcAnswer6, Me.gcAnswer7, Me.BandedGridColumn11})
        Me.gvAnswerTable.GridControl = Me.gcAnswerTable
        Me.gvAnswerTable.Name = "gvAnswerTable"
        Me.gvAnswerTable.OptionsPrint.AutoWidth = False
        Me.gvAnswerTable.OptionsPrint.PrintFooter = False
        Me.gvAnswerTable.OptionsPrint.PrintGroupFooter = False
        Me.gvAnswerTable.OptionsPrint.UsePrintStyles = False
        Me.gvAnswerTable.OptionsView.ShowIndicator = False
        '
        'GridBand1
        '
        Me.GridBand1.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.GridBand1.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.GridBand1.AppearanceHeader.Options.UseBackColor = True
        Me.GridBand1.AppearanceHeader.Options.UseBorderColor = True
        Me.GridBand1.Columns.Add(Me.BandedGridColumn1)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn2)
        Me.GridBand1.Columns.Add(Me.BandedGridColumn3)
        Me.GridBand1.Name = "GridBand1"
        Me.GridBand1.OptionsBand.ShowCaption = False
        Me.GridBand1.VisibleIndex = 0
        Me.GridBand1.Width = 201
        '
        'BandedGridColumn1
        '
        Me.BandedGridColumn1.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BandedGridColumn1.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn1.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn1.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.BandedGridColumn1.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.BandedGridColumn1.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn1.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn1.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn1.AppearanceHeader.Options.UseBorderColor = True
        Me.BandedGridColumn1.AppearanceHeader.Options.UseFont = True
        Me.BandedGridColumn1.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn1.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn1.Caption = "문항번호"
        Me.BandedGridColumn1.FieldName = "Question"
        Me.BandedGridColumn1.Name = "BandedGridColumn1"
        Me.BandedGridColumn1.Visible = True
        Me.BandedGridColumn1.Width = 67
        '
        'BandedGridColumn2
        '
        Me.BandedGridColumn2.AppearanceCell.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(204, Byte), Integer))
        Me.BandedGridColumn2.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BandedGridColumn2.AppearanceCell.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(112, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BandedGridColumn2.AppearanceCell.Options.UseBackColor = True
        Me.BandedGridColumn2.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn2.AppearanceCell.Options.UseForeColor = True
        Me.BandedGridColumn2.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn2.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.BandedGridColumn2.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.BandedGridColumn2.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn2.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn2.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn2.AppearanceHeader.Options.UseBorderColor = True
        Me.BandedGridColumn2.AppearanceHeader.Options.UseFont = True
        Me.BandedGridColumn2.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn2.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn2.Caption = "정답"
        Me.BandedGridColumn2.FieldName = "Answer"
        Me.BandedGridColumn2.Name = "BandedGridColumn2"
        Me.BandedGridColumn2.Visible = True
        Me.BandedGridColumn2.Width = 67
        '
        'BandedGridColumn3
        '
        Me.BandedGridColumn3.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BandedGridColumn3.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn3.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn3.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.BandedGridColumn3.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.BandedGridColumn3.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn3.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn3.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn3.AppearanceHeader.Options.UseBorderColor = True
        Me.BandedGridColumn3.AppearanceHeader.Options.UseFont = True
        Me.BandedGridColumn3.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn3.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn3.Caption = "최다오답"
        Me.BandedGridColumn3.FieldName = "Marked"
        Me.BandedGridColumn3.Name = "BandedGridColumn3"
        Me.BandedGridColumn3.Visible = True
        Me.BandedGridColumn3.Width = 67
        '
        'gridBand2
        '
        Me.gridBand2.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gridBand2.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gridBand2.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gridBand2.AppearanceHeader.Options.UseBackColor = True
        Me.gridBand2.AppearanceHeader.Options.UseBorderColor = True
        Me.gridBand2.AppearanceHeader.Options.UseForeColor = True
        Me.gridBand2.AppearanceHeader.Options.UseTextOptions = True
        Me.gridBand2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gridBand2.Caption = "답지반응률(%)"
        Me.gridBand2.Columns.Add(Me.gcAnswer1)
        Me.gridBand2.Columns.Add(Me.gcAnswer2)
        Me.gridBand2.Columns.Add(Me.gcAnswer3)
        Me.gridBand2.Columns.Add(Me.gcAnswer4)
        Me.gridBand2.Columns.Add(Me.gcAnswer5)
        Me.gridBand2.Columns.Add(Me.gcAnswer6)
        Me.gridBand2.Columns.Add(Me.gcAnswer7)
        Me.gridBand2.Name = "gridBand2"
        Me.gridBand2.VisibleIndex = 1
        Me.gridBand2.Width = 490
        '
        'gcAnswer1
        '
        Me.gcAnswer1.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gcAnswer1.AppearanceCell.Options.UseFont = True
        Me.gcAnswer1.AppearanceCell.Options.UseTextOptions = True
        Me.gcAnswer1.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer1.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gcAnswer1.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gcAnswer1.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAnswer1.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gcAnswer1.AppearanceHeader.Options.UseBackColor = True
        Me.gcAnswer1.AppearanceHeader.Options.UseBorderColor = True
        Me.gcAnswer1.AppearanceHeader.Options.UseFont = True
        Me.gcAnswer1.AppearanceHeader.Options.UseForeColor = True
        Me.gcAnswer1.AppearanceHeader.Options.UseTextOptions = True
        Me.gcAnswer1.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer1.Caption = "1"
        Me.gcAnswer1.FieldName = "Answer1"
        Me.gcAnswer1.Name = "gcAnswer1"
        Me.gcAnswer1.Visible = True
        Me.gcAnswer1.Width = 70
        '
        'gcAnswer2
        '
        Me.gcAnswer2.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gcAnswer2.AppearanceCell.Options.UseFont = True
        Me.gcAnswer2.AppearanceCell.Options.UseTextOptions = True
        Me.gcAnswer2.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer2.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gcAnswer2.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gcAnswer2.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAnswer2.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gcAnswer2.AppearanceHeader.Options.UseBackColor = True
        Me.gcAnswer2.AppearanceHeader.Options.UseBorderColor = True
        Me.gcAnswer2.AppearanceHeader.Options.UseFont = True
        Me.gcAnswer2.AppearanceHeader.Options.UseForeColor = True
        Me.gcAnswer2.AppearanceHeader.Options.UseTextOptions = True
        Me.gcAnswer2.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer2.Caption = "2"
        Me.gcAnswer2.FieldName = "Answer2"
        Me.gcAnswer2.Name = "gcAnswer2"
        Me.gcAnswer2.Visible = True
        Me.gcAnswer2.Width = 70
        '
        'gcAnswer3
        '
        Me.gcAnswer3.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gcAnswer3.AppearanceCell.Options.UseFont = True
        Me.gcAnswer3.AppearanceCell.Options.UseTextOptions = True
        Me.gcAnswer3.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer3.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gcAnswer3.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gcAnswer3.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAnswer3.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gcAnswer3.AppearanceHeader.Options.UseBackColor = True
        Me.gcAnswer3.AppearanceHeader.Options.UseBorderColor = True
        Me.gcAnswer3.AppearanceHeader.Options.UseFont = True
        Me.gcAnswer3.AppearanceHeader.Options.UseForeColor = True
        Me.gcAnswer3.AppearanceHeader.Options.UseTextOptions = True
        Me.gcAnswer3.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer3.Caption = "3"
        Me.gcAnswer3.FieldName = "Answer3"
        Me.gcAnswer3.Name = "gcAnswer3"
        Me.gcAnswer3.Visible = True
        Me.gcAnswer3.Width = 70
        '
        'gcAnswer4
        '
        Me.gcAnswer4.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gcAnswer4.AppearanceCell.Options.UseFont = True
        Me.gcAnswer4.AppearanceCell.Options.UseTextOptions = True
        Me.gcAnswer4.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer4.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gcAnswer4.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gcAnswer4.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAnswer4.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gcAnswer4.AppearanceHeader.Options.UseBackColor = True
        Me.gcAnswer4.AppearanceHeader.Options.UseBorderColor = True
        Me.gcAnswer4.AppearanceHeader.Options.UseFont = True
        Me.gcAnswer4.AppearanceHeader.Options.UseForeColor = True
        Me.gcAnswer4.AppearanceHeader.Options.UseTextOptions = True
        Me.gcAnswer4.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer4.Caption = "4"
        Me.gcAnswer4.FieldName = "Answer4"
        Me.gcAnswer4.Name = "gcAnswer4"
        Me.gcAnswer4.Visible = True
        Me.gcAnswer4.Width = 70
        '
        'gcAnswer5
        '
        Me.gcAnswer5.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gcAnswer5.AppearanceCell.Options.UseFont = True
        Me.gcAnswer5.AppearanceCell.Options.UseTextOptions = True
        Me.gcAnswer5.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer5.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gcAnswer5.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gcAnswer5.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAnswer5.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gcAnswer5.AppearanceHeader.Options.UseBackColor = True
        Me.gcAnswer5.AppearanceHeader.Options.UseBorderColor = True
        Me.gcAnswer5.AppearanceHeader.Options.UseFont = True
        Me.gcAnswer5.AppearanceHeader.Options.UseForeColor = True
        Me.gcAnswer5.AppearanceHeader.Options.UseTextOptions = True
        Me.gcAnswer5.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer5.Caption = "5"
        Me.gcAnswer5.FieldName = "Answer5"
        Me.gcAnswer5.Name = "gcAnswer5"
        Me.gcAnswer5.Visible = True
        Me.gcAnswer5.Width = 70
        '
        'gcAnswer6
        '
        Me.gcAnswer6.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gcAnswer6.AppearanceCell.Options.UseFont = True
        Me.gcAnswer6.AppearanceCell.Options.UseTextOptions = True
        Me.gcAnswer6.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer6.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gcAnswer6.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gcAnswer6.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAnswer6.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gcAnswer6.AppearanceHeader.Options.UseBackColor = True
        Me.gcAnswer6.AppearanceHeader.Options.UseBorderColor = True
        Me.gcAnswer6.AppearanceHeader.Options.UseFont = True
        Me.gcAnswer6.AppearanceHeader.Options.UseForeColor = True
        Me.gcAnswer6.AppearanceHeader.Options.UseTextOptions = True
        Me.gcAnswer6.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer6.Caption = "6"
        Me.gcAnswer6.FieldName = "Answer6"
        Me.gcAnswer6.Name = "gcAnswer6"
        Me.gcAnswer6.Visible = True
        Me.gcAnswer6.Width = 70
        '
        'gcAnswer7
        '
        Me.gcAnswer7.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.gcAnswer7.AppearanceCell.Options.UseFont = True
        Me.gcAnswer7.AppearanceCell.Options.UseTextOptions = True
        Me.gcAnswer7.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer7.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gcAnswer7.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gcAnswer7.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gcAnswer7.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.gcAnswer7.AppearanceHeader.Options.UseBackColor = True
        Me.gcAnswer7.AppearanceHeader.Options.UseBorderColor = True
        Me.gcAnswer7.AppearanceHeader.Options.UseFont = True
        Me.gcAnswer7.AppearanceHeader.Options.UseForeColor = True
        Me.gcAnswer7.AppearanceHeader.Options.UseTextOptions = True
        Me.gcAnswer7.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.gcAnswer7.Caption = "7"
        Me.gcAnswer7.FieldName = "Answer7"
        Me.gcAnswer7.Name = "gcAnswer7"
        Me.gcAnswer7.Visible = True
        Me.gcAnswer7.Width = 70
        '
        'gridBand3
        '
        Me.gridBand3.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gridBand3.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.gridBand3.AppearanceHeader.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.gridBand3.AppearanceHeader.Options.UseBackColor = True
        Me.gridBand3.AppearanceHeader.Options.UseBorderColor = True
        Me.gridBand3.AppearanceHeader.Options.UseForeColor = True
        Me.gridBand3.Columns.Add(Me.BandedGridColumn11)
        Me.gridBand3.Name = "gridBand3"
        Me.gridBand3.OptionsBand.ShowCaption = False
        Me.gridBand3.VisibleIndex = 2
        Me.gridBand3.Width = 49
        '
        'BandedGridColumn11
        '
        Me.BandedGridColumn11.AppearanceCell.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(129, Byte))
        Me.BandedGridColumn11.AppearanceCell.Options.UseFont = True
        Me.BandedGridColumn11.AppearanceCell.Options.UseTextOptions = True
        Me.BandedGridColumn11.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn11.AppearanceHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer))
        Me.BandedGridColumn11.AppearanceHeader.BorderColor = System.Drawing.Color.SteelBlue
        Me.BandedGridColumn11.AppearanceHeader.Font = New System.Drawing.Font("맑은 고딕", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BandedGridColumn11.AppearanceHeader.ForeColor = System.Drawing.Color.White
        Me.BandedGridColumn11.AppearanceHeader.Options.UseBackColor = True
        Me.BandedGridColumn11.AppearanceHeader.Options.UseBorderColor = True
        Me.BandedGridColumn11.AppearanceHeader.Options.UseFont = True
        Me.BandedGridColumn11.AppearanceHeader.Options.UseForeColor = True
        Me.BandedGridColumn11.AppearanceHeader.Options.UseTextOptions = True
        Me.BandedGridColumn11.AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.BandedGridColumn11.Caption = "정답률(%)"
        Me.BandedGridColumn11.FieldName = "CorrectRate"
        Me.BandedGridColumn11.Name = "BandedGridColumn11"
        Me.BandedGridColumn11.Visible = True
        Me.BandedGridColumn11.Width = 49
        '
        'TopMargin
        '
        Me.TopMargin.Controls.AddRange(New DevExpress.XtraReports.UI.XRControl() {Me.xlScore, Me.XrLabel1, Me.xlExamTitle, Me.XrLabel2, Me.xlRegDate, Me.xlMemberCount, Me.XrLabel4, Me.xlSubjectName, Me.XrLabel6})
        Me.TopMargin.HeightF = 90.0!
        Me.TopMargin.Name = "TopMargin"
        Me.TopMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.TopMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'xlScore
        '
        Me.xlScore.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlScore.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlScore.LocationFloat = New DevExpress.Utils.PointFloat(702.0!, 57.99999!)
        Me.xlScore.Name = "xlScore"
        Me.xlScore.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlScore.SizeF = New System.Drawing.SizeF(85.0!, 23.0!)
        Me.xlScore.StylePriority.UseBorders = False
        Me.xlScore.StylePriority.UseFont = False
        Me.xlScore.StylePriority.UseTextAlignment = False
        Me.xlScore.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel1
        '
        Me.XrLabel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrLabel1.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel1.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel1.LocationFloat = New DevExpress.Utils.PointFloat(609.0834!, 57.99999!)
        Me.XrLabel1.Name = "XrLabel1"
        Me.XrLabel1.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel1.SizeF = New System.Drawing.SizeF(92.91663!, 23.0!)
        Me.XrLabel1.StylePriority.UseBackColor = False
        Me.XrLabel1.StylePriority.UseBorders = False
        Me.XrLabel1.StylePriority.UseFont = False
        Me.XrLabel1.StylePriority.UseTextAlignment = False
        Me.XrLabel1.Text = "평균"
        Me.XrLabel1.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xlExamTitle
        '
        Me.xlExamTitle.BackColor = System.Drawing.Color.SteelBlue
        Me.xlExamTitle.Font = New System.Drawing.Font("맑은 고딕", 18.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlExamTitle.ForeColor = System.Drawing.Color.White
        Me.xlExamTitle.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 19.00001!)
        Me.xlExamTitle.Name = "xlExamTitle"
        Me.xlExamTitle.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlExamTitle.SizeF = New System.Drawing.SizeF(787.0!, 33.41667!)
        Me.xlExamTitle.StylePriority.UseBackColor = False
        Me.xlExamTitle.StylePriority.UseFont = False
        Me.xlExamTitle.StylePriority.UseForeColor = False
        Me.xlExamTitle.StylePriority.UseTextAlignment = False
        Me.xlExamTitle.Text = "문항 분석표"
        Me.xlExamTitle.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel2
        '
        Me.XrLabel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrLabel2.Borders = DevExpress.XtraPrinting.BorderSide.All
        Me.XrLabel2.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel2.LocationFloat = New DevExpress.Utils.PointFloat(0.0!, 57.99999!)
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
        'xlRegDate
        '
        Me.xlRegDate.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlRegDate.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlRegDate.LocationFloat = New DevExpress.Utils.PointFloat(92.91662!, 57.99999!)
        Me.xlRegDate.Name = "xlRegDate"
        Me.xlRegDate.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlRegDate.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.xlRegDate.StylePriority.UseBorders = False
        Me.xlRegDate.StylePriority.UseFont = False
        Me.xlRegDate.StylePriority.UseTextAlignment = False
        Me.xlRegDate.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'xlMemberCount
        '
        Me.xlMemberCount.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlMemberCount.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlMemberCount.LocationFloat = New DevExpress.Utils.PointFloat(285.9633!, 57.99999!)
        Me.xlMemberCount.Name = "xlMemberCount"
        Me.xlMemberCount.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlMemberCount.SizeF = New System.Drawing.SizeF(100.0!, 23.0!)
        Me.xlMemberCount.StylePriority.UseBorders = False
        Me.xlMemberCount.StylePriority.UseFont = False
        Me.xlMemberCount.StylePriority.UseTextAlignment = False
        Me.xlMemberCount.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel4
        '
        Me.XrLabel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrLabel4.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel4.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel4.LocationFloat = New DevExpress.Utils.PointFloat(193.0466!, 57.99999!)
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
        'xlSubjectName
        '
        Me.xlSubjectName.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.xlSubjectName.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.xlSubjectName.LocationFloat = New DevExpress.Utils.PointFloat(478.8799!, 57.99999!)
        Me.xlSubjectName.Name = "xlSubjectName"
        Me.xlSubjectName.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.xlSubjectName.SizeF = New System.Drawing.SizeF(130.2034!, 23.0!)
        Me.xlSubjectName.StylePriority.UseBorders = False
        Me.xlSubjectName.StylePriority.UseFont = False
        Me.xlSubjectName.StylePriority.UseTextAlignment = False
        Me.xlSubjectName.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'XrLabel6
        '
        Me.XrLabel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.XrLabel6.Borders = CType(((DevExpress.XtraPrinting.BorderSide.Top Or DevExpress.XtraPrinting.BorderSide.Right) Or DevExpress.XtraPrinting.BorderSide.Bottom), DevExpress.XtraPrinting.BorderSide)
        Me.XrLabel6.Font = New System.Drawing.Font("맑은 고딕", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.XrLabel6.LocationFloat = New DevExpress.Utils.PointFloat(385.9633!, 57.99999!)
        Me.XrLabel6.Name = "XrLabel6"
        Me.XrLabel6.Padding = New DevExpress.XtraPrinting.PaddingInfo(2, 2, 0, 0, 100.0!)
        Me.XrLabel6.SizeF = New System.Drawing.SizeF(92.91663!, 23.0!)
        Me.XrLabel6.StylePriority.UseBackColor = False
        Me.XrLabel6.StylePriority.UseBorders = False
        Me.XrLabel6.StylePriority.UseFont = False
        Me.XrLabel6.StylePriority.UseTextAlignment = False
        Me.XrLabel6.Text = "과목"
        Me.XrLabel6.TextAlignment = DevExpress.XtraPrinting.TextAlignment.MiddleCenter
        '
        'BottomMargin
        '
        Me.BottomMargin.HeightF = 50.0!
        Me.BottomMargin.Name = "BottomMargin"
        Me.BottomMargin.Padding = New DevExpress.XtraPrinting.PaddingInfo(0, 0, 0, 0, 100.0!)
        Me.BottomMargin.TextAlignment = DevExpress.XtraPrinting.TextAlignment.TopLeft
        '
        'RegularExampleAnswerReport
        '
        Me.Bands.AddRange(New DevExpress.XtraReports.UI.Band() {Me.Detail, Me.TopMargin, Me.BottomMargin})
        Me.Margins = New System.Drawing.Printing.Margins(20, 20, 90, 50)
        Me.PageHeight = 1169
        Me.PageWidth = 827
        Me.PaperKind = System.Drawing.Printing.PaperKind.A4
        Me.ScriptLanguage = DevExpress.XtraReports.ScriptLanguage.VisualBasic
        Me.Version = "15.1"
        CType(Me.gcAnswerTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gvAnswerTable, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me, System.ComponentModel.ISupportInitialize).EndInit()

    End Sub
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents xlExamTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xlRegDate As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xlMemberCount As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xlSubjectName As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents WinControlContainer1 As DevExpress.XtraReports.UI.WinControlContainer
    Friend WithEvents gcAnswerTable As DevExpress.XtraGrid.GridControl
    Friend WithEvents gvAnswerTable As DevExpress.XtraGrid.Views.BandedGrid.BandedGridView
    Friend WithEvents BandedGridColumn1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcAnswer1 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcAnswer2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcAnswer3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcAnswer4 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcAnswer5 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcAnswer6 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents gcAnswer7 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn2 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn3 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents BandedGridColumn11 As DevExpress.XtraGrid.Views.BandedGrid.BandedGridColumn
    Friend WithEvents GridBand1 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand2 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents gridBand3 As DevExpress.XtraGrid.Views.BandedGrid.GridBand
    Friend WithEvents xlScore As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel
End Class
