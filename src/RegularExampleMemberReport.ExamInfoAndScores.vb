' Fills the header, score table and two charts of a member's exam report from stored procedures in
' the database named by PublicVars.AdminCode. Update_ExamInfo runs three queries in sequence. The
' first loads member details and per-subject scores, plus the subject indices, exam member count
' and regular code that the rank query and the overall-average query then take as parameters. Its
' scores and averages feed the subject comparison chart. Update_bnd1 reads regularCode and
' mySubjectScore(5) as Update_ExamInfo leaves them, and both methods pass any exception to
' ProgramMethod.WriteErrorReport and stop at the failing step.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI

Partial Public Class RegularExampleMemberReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Each query's result replaces ProgramDataBase.DataTable, so every loop reads the table just
    ''' loaded. If the first query returns several rows, each pass overwrites the labels and fields
    ''' and the last row wins. If it returns none, the fields keep their earlier values, and those
    ''' are what the rank and average queries receive.
    ''' </summary>
    Private Sub Update_ExamInfo()
        Try
            Dim myExamTotal As Double = 0
            Dim Info() As SqlParameter
            Dim sql As String = String.Format("{0}..SP_REGULAR_EXAMPLE_SELECT_FOR_PRINT_REPORT", PublicVars.AdminCode)
            ' ReDim with an upper bound of 2 gives three slots, one per parameter.
            ReDim Info(2)
            Info(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            Info(1) = New SqlParameter("@MemberCode", memberCode)
            Info(2) = New SqlParameter("@ExampleType", reportType)
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, Info)
            For Each ThisRow As DataRow In ProgramDataBase.DataTable.Rows
                xlReportTitle.Text = String.Format("{0} REPORT", ThisRow.Item("ExampleTitle"))
                xlMemberName.Text = ThisRow.Item("MemberName")
                xlMemberCode.Text = memberCode
                ' CDate throws on a DBNull date, as CInt and CDbl do below on null indices or
                ' scores; the Catch then skips the rank, average and chart steps.
                xlRegDate.Text = CDate(ThisRow.Item("RegDate")).ToString("yyyy년 MM월 dd일")
                ' Subject indices are kept for the rank query. Scores 0 to 4 and the total in slot
                ' 5 are kept for the comparison chart and for Update_bnd1.
                subjectIdx(0) = CInt(ThisRow.Item("SubjectIdx01"))
                subjectIdx(1) = CInt(ThisRow.Item("SubjectIdx02"))
                subjectIdx(2) = CInt(ThisRow.Item("SubjectIdx03"))
                subjectIdx(3) = CInt(ThisRow.Item("SubjectIdx04"))
                subjectIdx(4) = CInt(ThisRow.Item("SubjectIdx05"))
                mySubjectScore(0) = CDbl(ThisRow.Item("Score1"))
                mySubjectScore(1) = CDbl(ThisRow.Item("Score2"))
                mySubjectScore(2) = CDbl(ThisRow.Item("Score3"))
                mySubjectScore(3) = CDbl(ThisRow.Item("Score4"))
                mySubjectScore(4) = CDbl(ThisRow.Item("Score5"))
                mySubjectScore(5) = CDbl(ThisRow.Item("ScoreTotal"))
                examMemberCount = CInt(ThisRow.Item("ExamMemberCount"))
                regularCode = ThisRow.Item("RegularCode")
                xl_1_MyScore01.Text = CStr(mySubjectScore(0))
                xl_1_MyScore02.Text = CStr(mySubjectScore(1))
                xl_1_MyScore03.Text = CStr(mySubjectScore(2))
                xl_1_MyScore04.Text = CStr(mySubjectScore(3))
                xl_1_MyScore05.Text = CStr(mySubjectScore(4))
                ' The label shows total and average together, so a total of 350 with a ScoreAve of
                ' 70 prints 350/70.
                xl_1_MyScoreTotal.Text = CStr(mySubjectScore(5)) & "/" & CStr(ThisRow.Item("ScoreAve"))
                xl_1_RankTotal.Text = String.Format("{0}/{1}", ThisRow.Item("TotalRank"), ThisRow.Item("ExamMemberCount"))
                myExamTotal = CDbl(ThisRow.Item("ScoreTotal"))
                ' reportType picks fixed or row-supplied subject names. Any value other than 0, 1
                ' or 2 leaves the name labels and subjectName unchanged, so the chart reuses
                ' whatever names were already there.
                Select Case reportType
                    Case 0
                        xlExamDiv.Text = "경찰(일반공채)"
                        xl_1_SubjectName01.Text = "한국사"
                        xl_1_SubjectName02.Text = "영어"
                        xl_1_SubjectName03.Text = ThisRow.Item("SubjectName03")
                        xl_1_SubjectName04.Text = ThisRow.Item("SubjectName04")
                        xl_1_SubjectName05.Text = ThisRow.Item("SubjectName05")

                        xl_3_SubjectName01.Text = "한국사"
                        xl_3_SubjectName02.Text = "영어"
                        xl_3_SubjectName03.Text = "선택과목1"
                        xl_3_SubjectName04.Text = "선택과목2"
                        xl_3_SubjectName05.Text = "선택과목3"

                        subjectName(0) = "한국사"
                        subjectName(1) = "영어"
                        subjectName(2) = ThisRow.Item("SubjectName03")
                        subjectName(3) = ThisRow.Item("SubjectName04")
                        subjectName(4) = ThisRow.Item("SubjectName05")
                        ' Each standardized-score label is set only when its column is not DBNull;
                        ' otherwise it keeps its existing text.
                        If IsDBNull(ThisRow.Item("StdScore3")) = False Then xl_1_Adjust03.Text = ThisRow.Item("StdScore3")
                        If IsDBNull(ThisRow.Item("StdScore4")) = False Then xl_1_Adjust04.Text = ThisRow.Item("StdScore4")
                        If IsDBNull(ThisRow.Item("StdScore5")) = False Then xl_1_Adjust05.Text = ThisRow.Item("StdScore5")
                        ' The adjusted total uses raw scores for the two fixed subjects and
                        ' standardized scores for subjects 3 to 5. For example, 80+90+70+60+50 =
                        ' 350, and 350 / 5 gives 70.0. Like the guarded lines above, the total is
                        ' filled only when all three standardized scores are present. A
                        ' tempSubjectCount of zero prints Infinity or NaN rather
                        ' than throwing.
                        If IsDBNull(ThisRow.Item("StdScore3")) = False AndAlso IsDBNull(ThisRow.Item("StdScore4")) = False AndAlso IsDBNull(ThisRow.Item("StdScore5")) = False Then xl_1_AdjustTotal.Text = CStr(CDbl(ThisRow.Item("Score1")) + CDbl(ThisRow.Item("Score2")) + CDbl(ThisRow.Item("StdScore3")) + CDbl(ThisRow.Item("StdScore4")) + CDbl(ThisRow.Item("StdScore5"))) & "/" & CStr(Math.Round((CDbl(ThisRow.Item("Score1")) + CDbl(ThisRow.Item("Score2")) + CDbl(ThisRow.Item("StdScore3")) + CDbl(ThisRow.Item("StdScore4")) + CDbl(ThisRow.Item("StdScore5"))) / tempSubjectCount, 1))
                    ' This type sets all five names as constants and touches no standardized-score
                    ' or adjusted-total labels.
                    Case 1
                        xlExamDiv.Text = "경찰(경행경채)"
                        xl_1_SubjectName01.Text = "형법"
                        xl_1_SubjectName02.Text = "형사소송법"
                        xl_1_SubjectName03.Text = "경찰학개론"
                        xl_1_SubjectName04.Text = "수사"
                        xl_1_SubjectName05.Text = "행정법"

                        xl_3_SubjectName01.Text = "형법"
                        xl_3_SubjectName02.Text = "형사소송법"
                        xl_3_SubjectName03.Text = "경찰학개론"
                        xl_3_SubjectName04.Text = "수사"
                        xl_3_SubjectName05.Text = "행정법"

                        subjectName(0) = "형법"
                        subjectName(1) = "형사소송법"
                        subjectName(2) = "경찰학개론"
                        subjectName(3) = "수사"
                        subjectName(4) = "행정법"
                    Case 2
                        ' Only this type fills xlDiv.
                        xlDiv.Text = ThisRow.Item("RegularName")
                        xlExamDiv.Text = "공무원"
                        xl_1_SubjectName01.Text = "국어"
                        xl_1_SubjectName02.Text = "영어"
                        xl_1_SubjectName03.Text = "한국사"
                        xl_1_SubjectName04.Text = ThisRow.Item("SubjectName04")
                        xl_1_SubjectName05.Text = ThisRow.Item("SubjectName05")

                        subjectName(0) = "국어"
                        subjectName(1) = "영어"
                        subjectName(2) = "한국사"
                        subjectName(3) = ThisRow.Item("SubjectName04")
                        subjectName(4) = ThisRow.Item("SubjectName05")

                        xl_3_SubjectName01.Text = "국어"
                        xl_3_SubjectName02.Text = "영어"
                        xl_3_SubjectName03.Text = "한국사"
                        xl_3_SubjectName04.Text = "선택과목1"
                        xl_3_SubjectName05.Text = "선택과목2"

                        If IsDBNull(ThisRow.Item("StdScore4")) = False Then xl_1_Adjust04.Text = ThisRow.Item("StdScore4")
                        If IsDBNull(ThisRow.Item("StdScore5")) = False Then xl_1_Adjust05.Text = ThisRow.Item("StdScore5")
                        ' Here only subjects 4 and 5 use standardized scores, and subjects 1 to 3
                        ' stay raw. For example, 80+90+70+60+50 = 350 over a tempSubjectCount of 5
                        ' prints 350/70. The total is written only when both standardized scores
                        ' are present.
                        If IsDBNull(ThisRow.Item("StdScore4")) = False AndAlso IsDBNull(ThisRow.Item("StdScore5")) = False Then xl_1_AdjustTotal.Text = CStr(CDbl(ThisRow.Item("Score1")) + CDbl(ThisRow.Item("Score2")) + CDbl(ThisRow.Item("Score3")) + CDbl(ThisRow.Item("StdScore4")) + CDbl(ThisRow.Item("StdScore5"))) & "/" & CStr(Math.Round((CDbl(ThisRow.Item("Score1")) + CDbl(ThisRow.Item("Score2")) + CDbl(ThisRow.Item("Score3")) + CDbl(ThisRow.Item("StdScore4")) + CDbl(ThisRow.Item("StdScore5"))) / tempSubjectCount, 1))
                End Select
            Next

            ' This query relies on subjectIdx having been filled from the first query's row.
            sql = String.Format("{0}..SP_REGULAR_EXAMPLE_RANK_FOR_PRINT_REPORT", PublicVars.AdminCode)
            ' Seven slots hold the exam and member identity plus the five subject indices in
            ' order.
            ReDim Info(6)
            Info(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            Info(1) = New SqlParameter("@MemberCode", memberCode)
            Info(2) = New SqlParameter("@SubjectIdx1", subjectIdx(0))
            Info(3) = New SqlParameter("@SubjectIdx2", subjectIdx(1))
            Info(4) = New SqlParameter("@SubjectIdx3", subjectIdx(2))
            Info(5) = New SqlParameter("@SubjectIdx4", subjectIdx(3))
            Info(6) = New SqlParameter("@SubjectIdx5", subjectIdx(4))
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, Info)
            For Each ThisRow As DataRow In ProgramDataBase.DataTable.Rows
                ' Each label reads rank/participants for that subject, for example 3/120.
                xl_1_Rank01.Text = String.Format("{0}/{1}", ThisRow.Item("Rank1"), ThisRow.Item("SubjectCount1"))
                xl_1_Rank02.Text = String.Format("{0}/{1}", ThisRow.Item("Rank2"), ThisRow.Item("SubjectCount2"))
                xl_1_Rank03.Text = String.Format("{0}/{1}", ThisRow.Item("Rank3"), ThisRow.Item("SubjectCount3"))
                xl_1_Rank04.Text = String.Format("{0}/{1}", ThisRow.Item("Rank4"), ThisRow.Item("SubjectCount4"))
                xl_1_Rank05.Text = String.Format("{0}/{1}", ThisRow.Item("Rank5"), ThisRow.Item("SubjectCount5"))
            Next

            ' regularCode and examMemberCount come from the first query's row, so this query must
            ' run after it.
            sql = String.Format("{0}..SP_REGULAR_EXAMPLE_SCORE_ALL_RATE_FOR_PRINT_REPORT", PublicVars.AdminCode)
            ReDim Info(2)
            Info(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            Info(1) = New SqlParameter("@RegularCode", regularCode)
            Info(2) = New SqlParameter("@MemberCount", examMemberCount)
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, Info)
            For Each ThisRow As DataRow In ProgramDataBase.DataTable.Rows
                ' Only slots 0 to 4 of subjectAVE_All are written here.
                subjectAVE_All(0) = CDbl(ThisRow.Item("ScoreAve01"))
                subjectAVE_All(1) = CDbl(ThisRow.Item("ScoreAve02"))
                subjectAVE_All(2) = CDbl(ThisRow.Item("ScoreAve03"))
                subjectAVE_All(3) = CDbl(ThisRow.Item("ScoreAve04"))
                subjectAVE_All(4) = CDbl(ThisRow.Item("ScoreAve05"))
            Next

            ' Clearing first keeps repeated calls from stacking extra points onto the chart.
            chtBnd1.Series(0).Points.Clear()
            chtBnd1.Series(1).Points.Clear()

            ' Series 0 plots the member's score and series 1 the overall average for each subject
            ' name, so both series share the same five arguments.
            For i As Integer = 0 To 4
                chtBnd1.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(subjectName(i), mySubjectScore(i)))
                chtBnd1.Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint(subjectName(i), subjectAVE_All(i)))
            Next
        Catch ex As Exception
            ' The error is logged with the report's Text as its source and is not rethrown.
            ProgramMethod.WriteErrorReport(MyBase.Text, ex)
        End Try
    End Sub
    ''' <summary>
    ''' Draws the distribution of average scores in ten-point bands for the same exam and regular
    ''' code.
    ''' </summary>
    Private Sub Update_bnd1()
        Try
            Dim Info() As SqlParameter
            Dim sql As String = String.Format("{0}..SP_REGULAR_EXAMPLE_SCORE_CHART1_FOR_PRINT_REPORT", PublicVars.AdminCode)
            ReDim Info(2)
            Info(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            Info(1) = New SqlParameter("@RegularCode", regularCode)
            Info(2) = New SqlParameter("@SubjectCount", subjectCount)
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, Info)
            chtBnd2.Series(0).Points.Clear()
            chtBnd2.Series(1).Points.Clear()
            ' Eleven points with arguments 0, 10, ..., 100 are created. A row's Div is the index
            ' of the point it sets, so Div must lie in 0 to 10 or the indexer throws.
            For i As Integer = 0 To 10
                chtBnd2.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(i * 10))
            Next
            For Each thisRow As DataRow In ProgramDataBase.DataTable.Rows
                chtBnd2.Series(0).Points(CInt(thisRow.Item("Div"))).Values = New Double() {CDbl(thisRow.Item("MemberCount"))}
            Next

            ' Highlights the band holding the member's average. A total of 350 over a subjectCount
            ' of 5 is 70, and truncating 70/10 gives point 7 (argument 70). An average of 100
            ' lands on point 10. A subjectCount of 0 makes the division Infinity, and CInt then
            ' throws OverflowException.
            chtBnd2.Series(0).Points(CInt(Math.Truncate((mySubjectScore(5) / subjectCount) / 10))).Color = System.Drawing.Color.Green
            ' The same band arithmetic is applied to subjectAVE_All(5) and colored red; when it
            ' falls in the member's band, red replaces green.
            chtBnd2.Series(0).Points(CInt(Math.Truncate((subjectAVE_All(5) / subjectCount) / 10))).Color = System.Drawing.Color.Red

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(MyBase.Text, ex)
        End Try
    End Sub
End Class
