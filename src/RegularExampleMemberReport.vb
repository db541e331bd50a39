' Declares a DevExpress XtraReport's controls and working state: the detail and margin bands, four
' sub-bands (bnd1 to bnd4), named control styles, a two-row table, two charts, rows of labels per
' subject and a six-by-six grid of score labels. Below the controls sit plain fields that hold the
' report's type, the member and exam identifiers, and per-subject names, scores and averages.
' Dispose releases the components container before the base report frees its own resources. Each
' WithEvents field is Nothing until a control object is assigned to it, so code that reads or
' writes these controls must run after they are created.
Imports OmrMarkEngine.Core
Imports System.Windows.Forms
Imports System.ComponentModel
Imports System.Drawing.Printing

Imports DevExpress.XtraReports
Imports DevExpress.XtraReports.UI

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class RegularExampleMemberReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    'XtraReport은 Dispose를 재정의하여 구성 요소 목록을 정리합니다.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' AndAlso skips the container when it was never created. When disposing is False the call
        ' comes from a finalizer, where other managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs on both paths, so the XtraReport releases its own resources whether
        ' or not a container existed.
        MyBase.Dispose(disposing)
    End Sub

    'Diagnostics.Debugger에 필요합니다. 수정하려면 
    '디자인 도구 모음을 사용하여 수정합니다. 
    '코드 편집기를 사용하여 수정하지 마십시오.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Detail, TopMargin and BottomMargin are the report's standard bands. The SubBand fields bnd1
    ''' to bnd4 declared among the controls are separate sections attached to a band.
    ''' </summary>
    Friend WithEvents Detail As DevExpress.XtraReports.UI.DetailBand
    Friend WithEvents TopMargin As DevExpress.XtraReports.UI.TopMarginBand
    Friend WithEvents BottomMargin As DevExpress.XtraReports.UI.BottomMarginBand
    Friend WithEvents bnd1 As DevExpress.XtraReports.UI.SubBand
    ''' <summary>
    ''' cstHeader, cstSubTitle, cstTableHeader, cstTableBody and the later cstSubSubTitle are named
    ''' styles. A control that refers to a style by name takes its font, colours and borders from
    ''' it, so changing one style changes every control that uses it.
    ''' </summary>
    Friend WithEvents cstHeader As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents cstSubTitle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents cstTableHeader As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents cstTableBody As DevExpress.XtraReports.UI.XRControlStyle
    ''' <summary>
    ''' Ten cell fields follow the two row fields. Only the five declared after XrTableRow2 have
    ''' descriptive names (member name, member code, division, registration date, exam division);
    ''' XrTableCell1 to XrTableCell5 keep generic names.
    ''' </summary>
    Friend WithEvents XrTable1 As DevExpress.XtraReports.UI.XRTable
    Friend WithEvents XrTableRow1 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents XrTableCell1 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell2 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell3 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell4 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableCell5 As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents XrTableRow2 As DevExpress.XtraReports.UI.XRTableRow
    Friend WithEvents xlMemberName As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xlMemberCode As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xlDiv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xlRegDate As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xlExamDiv As DevExpress.XtraReports.UI.XRTableCell
    Friend WithEvents xlReportTitle As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel2 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' The xl_1_ labels form a grid keyed by suffix: 01 to 05 plus Total, each with AVE_All,
    ''' AVE_TOP10, AVE_TOP30, MyScore, Adjust and Rank labels, so filling slot n means writing six
    ''' labels. The underscore before the suffix appears only in the AVE names (xl_1_AVE_All_05 but
    ''' xl_1_MyScore05), so any name-built lookup must follow each pattern exactly.
    ''' </summary>
    Friend WithEvents xl_1_AVE_All_Total As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP10_Total As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP30_Total As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_MyScoreTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AdjustTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_All_05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP10_05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP30_05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_MyScore05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Adjust05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Rank05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_All_04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP10_04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP30_04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_MyScore04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Adjust04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Rank04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_All_03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP10_03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP30_03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_MyScore03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Adjust03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Rank03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_All_02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP10_02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP30_02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_MyScore02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Adjust02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Rank02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_All_01 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP10_01 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_AVE_TOP30_01 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_MyScore01 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Adjust01 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' Five subject-name labels, 01 to 05, give this block room for at most five subjects.
    ''' </summary>
    Friend WithEvents xl_1_SubjectName02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_SubjectName03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_SubjectName04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_SubjectName05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel7 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_Rank01 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel16 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel15 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel14 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel13 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel12 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_1_SubjectName01 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel10 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents bnd2 As DevExpress.XtraReports.UI.SubBand
    Friend WithEvents XrLabel8 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrShape2 As DevExpress.XtraReports.UI.XRShape
    Friend WithEvents XrLabel120 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents chtBnd2 As DevExpress.XtraReports.UI.XRChart
    Friend WithEvents XrLabel5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrShape1 As DevExpress.XtraReports.UI.XRShape
    Friend WithEvents bnd4 As DevExpress.XtraReports.UI.SubBand
    Friend WithEvents XrLabel44 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents cstSubSubTitle As DevExpress.XtraReports.UI.XRControlStyle
    Friend WithEvents XrPageInfo1 As DevExpress.XtraReports.UI.XRPageInfo
    Friend WithEvents NumericChartRangeControlClient1 As DevExpress.XtraEditors.NumericChartRangeControlClient
    Friend WithEvents chtBnd1 As DevExpress.XtraReports.UI.XRChart
    Friend WithEvents xl_1_RankTotal As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents bnd3 As DevExpress.XtraReports.UI.SubBand
    ''' <summary>
    ''' The Score labels form a six-by-six grid named ScoreR_C, with R and C each running from 1 to
    ''' 6. Declaration order is scattered (Score1_3 comes before Score1_1), so find a cell by its
    ''' name, not by its place in this list.
    ''' </summary>
    Friend WithEvents Score6_6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score5_6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score4_6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score3_6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score2_6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score1_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score1_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score1_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score1_5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score1_4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score2_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score2_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score2_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score2_5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score2_4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score3_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score3_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score3_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score3_5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score3_4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score4_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score4_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score4_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score4_5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score4_4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score5_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score5_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score5_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score5_5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score5_4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score6_2 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score6_1 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score6_5 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score6_4 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score6_3 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents Score1_6 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel11 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel9 As DevExpress.XtraReports.UI.XRLabel
    ''' <summary>
    ''' A second set of five subject-name labels with the xl_3_ prefix. These are separate controls
    ''' from the xl_1_ names, so a subject name must be written to each set on its own.
    ''' </summary>
    Friend WithEvents xl_3_SubjectName01 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel19 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel20 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_3_SubjectName05 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_3_SubjectName04 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_3_SubjectName03 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents xl_3_SubjectName02 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel27 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel28 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel29 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel30 As DevExpress.XtraReports.UI.XRLabel
    Friend WithEvents XrLabel1 As DevExpress.XtraReports.UI.XRLabel


    ''' <summary>
    ''' Only the two values in the trailing comment have a stated meaning. As an Integer the field
    ''' starts at 0, so a report whose type is never set reads as the 0 case.
    ''' </summary>
    Dim reportType As Integer '1 회원 모의고사 리포트   0 모의고사 리포트
    ''' <summary>
    ''' memberCode and regularCode start as Nothing until assigned. exampleIdx starts at 0.
    ''' </summary>
    Dim memberCode As String
    Dim exampleIdx As Integer
    Dim regularCode As String


    ''' <summary>
    ''' Starts at 0 until assigned, so any arithmetic that divides by it before assignment fails.
    ''' </summary>
    Dim examMemberCount As Integer

    ''' <summary>
    ''' subjectCount is a Double while tempSubjectCount is an Integer. Using subjectCount as an
    ''' array bound or loop limit goes through VB's implicit conversion, which rounds half to even
    ''' (2.5 becomes 2).
    ''' </summary>
    Dim subjectCount As Double
    ''' <summary>
    ''' The subject arrays are declared without bounds and stay Nothing until they are sized or
    ''' assigned, so indexing any of them earlier throws a NullReferenceException.
    ''' </summary>
    Dim subjectName() As String
    Dim subjectIdx() As Integer
    Dim subjectExCount() As Integer

    Dim mySubjectScore() As Double
    Dim subjectAVE_All() As Double
    ''' <summary>
    ''' A Double that starts at 0 and holds a single total, unlike the per-subject arrays around it.
    ''' </summary>
    Dim subjectTotalScore As Double

    ''' <summary>
    ''' An untyped ArrayList stores Object items, so each element must be cast back to its real type
    ''' when read. The field is Nothing until a new ArrayList is assigned.
    ''' </summary>
    Dim arrBnd3 As ArrayList

    ''' <summary>
    ''' An Integer count kept apart from the Double subjectCount. It starts at 0 until assigned.
    ''' </summary>
    Dim tempSubjectCount As Integer


End Class
