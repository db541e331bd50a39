' Builds one member's exam report from stored-procedure results. Update_ExamInfo loads one row per
' subject into parallel arrays and the shared counters subjectCount and exampleMemberCount, and
' sets the header labels. Update_bnd1, Update_bnd2 and Update_bnd3 only read that state, so
' Update_ExamInfo has to run first. They fill the score table and comparison chart, the
' score-distribution chart, and the per-question answer grid. Every query result goes into the
' shared DataTable field, which each call overwrites. Each method catches its own exceptions and
' passes them to WriteErrorReport, so a failure leaves the labels it had not yet reached
' unchanged.
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI

Partial Public Class CaldaTiaMemberReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Reads the member's results, one row per subject of the exam in slot order, packed into slots
    ''' 0 to subjectCount-1 (index 5 holds the totals), and fills the header labels.
    ''' </summary>
    Private Sub Update_ExamInfo()
        ' ReDim discards earlier contents, so every slot starts at zero or Nothing. Slots past
        ' subjectCount stay zero, and the "> 0" checks in Update_bnd1 rely on that to leave those
        ' labels blank.
        ReDim subjectName(4) : ReDim subjectIdx(4) : ReDim isSubjectScore(4) : ReDim subjectExCount(4) : ReDim subjectAdjScore(4)
        ReDim mySubjectScore(5) : ReDim mySubjectRank(5) : ReDim subjectAVE_All(5) : ReDim subjectAVE_TOP10(5) : ReDim subjectAVE_TOP30(5)
        ' The procedure may return at most five rows. A sixth row would index past these arrays
        ' and end in the Catch.
        Dim xlSubjectName() As XRLabel = {xl_1_SubjectName01, xl_1_SubjectName02, xl_1_SubjectName03, xl_1_SubjectName04, xl_1_SubjectName05}

        Try
            ' AdminCode supplies the database part of a three-part name, and ".." selects that
            ' database's default schema.
            Dim spName As String = PublicVars.AdminCode & "..SP_CALDATIA_SELECT_FOR_PRINT_REPORT"
            Dim sp(1) As SqlParameter
            sp(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            sp(1) = New SqlParameter("@MemberCode", memberCode)

            DataTable = GetExecProcSelect(spName, sp)

            ' With zero rows the loop is skipped, all five name labels are cleared and the header
            ' labels are left as they were.
            subjectCount = DataTable.Rows.Count
            For i = 0 To subjectCount - 1
                Dim row As DataRow = DataTable.Rows(i)
                subjectIdx(i) = CInt(row("SubjectIdx"))
                subjectName(i) = CStr(row("SubjectName"))
                isSubjectScore(i) = CBool(row("ScoreTF"))
                subjectExCount(i) = CInt(row("QuestionCount"))
                mySubjectScore(i) = CDbl(row("Score"))
                mySubjectRank(i) = CInt(row("Rank"))
                subjectAdjScore(i) = CDbl(row("AdjScore"))
                subjectAVE_All(i) = CDbl(row("AveAll"))
                subjectAVE_TOP10(i) = CDbl(row("AveTop10"))
                subjectAVE_TOP30(i) = CDbl(row("AveTop30"))
                xlSubjectName(i).Text = subjectName(i)

                ' The header and the totals are the same on every row.
                xlReportTitle.Text = String.Format("{0} REPORT", row("ExampleTitle"))
                xlMemberName.Text = CStr(row("MemberName"))
                xlMemberCode.Text = memberCode
                xlDiv.Text = CStr(row("GroupName"))
                xlRegDate.Text = CDate(row("RegDate")).ToString("yyyy년 MM월 dd일")
                xlExamDiv.Text = "상시시험"
                exampleMemberCount = CInt(row("MemberCount"))
                mySubjectScore(5) = CDbl(row("TotalScore"))
                mySubjectRank(5) = CInt(row("TotalRank"))
                subjectAVE_All(5) = CDbl(row("TotalAveAll"))
                subjectAVE_TOP10(5) = CDbl(row("TotalAveTop10"))
                subjectAVE_TOP30(5) = CDbl(row("TotalAveTop30"))
                ' Shows the adjusted total and its per-subject mean, but only if some subject is
                ' flagged ScoreTF. For example, AdjTotal 350 over 4 subjects gives "350/87.5".
                If isSubjectScore.Contains(True) Then xl_1_AdjustTotal.Text = row("AdjTotal") & "/" & Math.Round(CDbl(row("AdjTotal")) / subjectCount, 1)
            Next
            ' Blanks the name labels for unused slots, such as slots 3 and 4 when only three
            ' subjects came back.
            For i = subjectCount To 4
                xlSubjectName(i).Text = String.Empty
            Next

        Catch ex As Exception
            ' The exception is logged against the report's Text and swallowed. Arrays filled
            ' before the failure keep their values for the later band methods.
            WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the arrays from Update_ExamInfo into the first band's labels. A zero score, rank or
    ''' average is treated as an empty slot and leaves its label untouched.
    ''' </summary>
    Private Sub Update_bnd1()
        Dim cntSum = 0.0
        Dim scoreSum = 0.0

        ' Top-group sizes round up. For 25 members they are Ceiling(2.5) = 3 and Ceiling(7.5) = 8.
        Dim cntTop10 As Integer = Math.Ceiling(exampleMemberCount * 0.1)
        Dim cntTop30 As Integer = Math.Ceiling(exampleMemberCount * 0.3)
        Dim adjScoreSum = 0.0

        Try
            ' The adjusted-score label is set only for ScoreTF subjects, but the adjusted score is
            ' added to adjScoreSum for every subject with a nonzero score.
            If mySubjectScore(0) > 0.0 Then
                xl_1_MyScore01.Text = mySubjectScore(0)
                If isSubjectScore(0) = True Then xl_1_Adjust01.Text = subjectAdjScore(0)
                adjScoreSum += subjectAdjScore(0)
            End If
            If mySubjectScore(1) > 0.0 Then
                xl_1_MyScore02.Text = mySubjectScore(1)
                If isSubjectScore(1) = True Then xl_1_Adjust02.Text = subjectAdjScore(1)
                adjScoreSum += subjectAdjScore(1)
            End If
            If mySubjectScore(2) > 0.0 Then
                xl_1_MyScore03.Text = mySubjectScore(2)
                If isSubjectScore(2) = True Then xl_1_Adjust03.Text = subjectAdjScore(2)
                adjScoreSum += subjectAdjScore(2)
            End If
            If mySubjectScore(3) > 0.0 Then
                xl_1_MyScore04.Text = mySubjectScore(3)
                If isSubjectScore(3) = True Then xl_1_Adjust04.Text = subjectAdjScore(3)
                adjScoreSum += subjectAdjScore(3)
            End If
            If mySubjectScore(4) > 0.0 Then
                xl_1_MyScore05.Text = mySubjectScore(4)
                If isSubjectScore(4) = True Then xl_1_Adjust05.Text = subjectAdjScore(4)
                adjScoreSum += subjectAdjScore(4)
            End If


            ' Ranks are shown against the full participant count, for example "3/25".
            If mySubjectRank(0) > 0 Then xl_1_Rank01.Text = String.Format("{0}/{1}", mySubjectRank(0), exampleMemberCount)
            If mySubjectRank(1) > 0 Then xl_1_Rank02.Text = String.Format("{0}/{1}", mySubjectRank(1), exampleMemberCount)
            If mySubjectRank(2) > 0 Then xl_1_Rank03.Text = String.Format("{0}/{1}", mySubjectRank(2), exampleMemberCount)
            If mySubjectRank(3) > 0 Then xl_1_Rank04.Text = String.Format("{0}/{1}", mySubjectRank(3), exampleMemberCount)
            If mySubjectRank(4) > 0 Then xl_1_Rank05.Text = String.Format("{0}/{1}", mySubjectRank(4), exampleMemberCount)

            ' Total and mean over the subjects returned. For example, 420 over 5 subjects gives
            ' "420/84". With subjectCount 0, the Double division yields NaN rather than raising.
            xl_1_MyScoreTotal.Text = mySubjectScore(5) & "/" & Math.Round((mySubjectScore(5) / subjectCount), 1)
            xl_1_RankTotal.Text = String.Format("{0}/{1}", mySubjectRank(5), exampleMemberCount)

            '평균
            If subjectAVE_All(0) > 0 Then xl_1_AVE_All_01.Text = subjectAVE_All(0)
            If subjectAVE_All(1) > 0 Then xl_1_AVE_All_02.Text = subjectAVE_All(1)
            If subjectAVE_All(2) > 0 Then xl_1_AVE_All_03.Text = subjectAVE_All(2)
            If subjectAVE_All(3) > 0 Then xl_1_AVE_All_04.Text = subjectAVE_All(3)
            If subjectAVE_All(4) > 0 Then xl_1_AVE_All_05.Text = subjectAVE_All(4)
            If subjectAVE_All(5) > 0 Then xl_1_AVE_All_Total.Text = subjectAVE_All(5)

            If subjectAVE_TOP10(0) > 0 Then xl_1_AVE_TOP10_01.Text = subjectAVE_TOP10(0)
            If subjectAVE_TOP10(1) > 0 Then xl_1_AVE_TOP10_02.Text = subjectAVE_TOP10(1)
            If subjectAVE_TOP10(2) > 0 Then xl_1_AVE_TOP10_03.Text = subjectAVE_TOP10(2)
            If subjectAVE_TOP10(3) > 0 Then xl_1_AVE_TOP10_04.Text = subjectAVE_TOP10(3)
            If subjectAVE_TOP10(4) > 0 Then xl_1_AVE_TOP10_05.Text = subjectAVE_TOP10(4)
            If subjectAVE_TOP10(5) > 0 Then xl_1_AVE_TOP10_Total.Text = subjectAVE_TOP10(5)

            If subjectAVE_TOP30(0) > 0 Then xl_1_AVE_TOP30_01.Text = subjectAVE_TOP30(0)
            If subjectAVE_TOP30(1) > 0 Then xl_1_AVE_TOP30_02.Text = subjectAVE_TOP30(1)
            If subjectAVE_TOP30(2) > 0 Then xl_1_AVE_TOP30_03.Text = subjectAVE_TOP30(2)
            If subjectAVE_TOP30(3) > 0 Then xl_1_AVE_TOP30_04.Text = subjectAVE_TOP30(3)
            If subjectAVE_TOP30(4) > 0 Then xl_1_AVE_TOP30_05.Text = subjectAVE_TOP30(4)
            If subjectAVE_TOP30(5) > 0 Then xl_1_AVE_TOP30_Total.Text = subjectAVE_TOP30(5)

            ' The comparison chart is drawn only for exactly five subjects and is hidden
            ' otherwise. Series 0 holds the member's scores and series 1 the overall averages, one
            ' point per subject name.
            If subjectCount = 5 Then
                chtBnd1.Series(0).Points.Clear()
                chtBnd1.Series(1).Points.Clear()
                For i = 0 To subjectCount - 1
                    chtBnd1.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(subjectName(i), mySubjectScore(i)))
                    chtBnd1.Series(1).Points.Add(New DevExpress.XtraCharts.SeriesPoint(subjectName(i), subjectAVE_All(i)))
                Next
            Else
                chtBnd1.Visible = False
            End If

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Draws a histogram of member counts in eleven 10-point bands, then colours the bands holding
    ''' the member's per-subject mean and the overall mean.
    ''' </summary>
    Private Sub Update_bnd2()

        Try
            Dim spName As String = PublicVars.AdminCode & "..SP_CALDATIA_SCORE_CHART1_FOR_PRINT_REPORT"
            Dim sp(1) As SqlParameter
            sp(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            sp(1) = New SqlParameter("@SubjectCount", subjectCount)

            DataTable = GetExecProcSelect(spName, sp)

            chtBnd2.Series(0).Points.Clear()
            chtBnd2.Series(1).Points.Clear()
            ' Points are created with arguments 0, 10, … 100 in that order, so point index k is
            ' the band starting at k*10.
            For i = 0 To 10
                chtBnd2.Series(0).Points.Add(New DevExpress.XtraCharts.SeriesPoint(i * 10))
            Next
            For Each row As DataRow In DataTable.Rows
                ' Div is used directly as a point index, so it must lie between 0 and 10. Bands
                ' with no returned row keep the point as created.
                chtBnd2.Series(0).Points(row("Div")).Values = New Double() {row("MemberCount")}
            Next

            ' Band index is the mean divided by 10, truncated. For example, 420/5 = 84, and 8.4
            ' truncates to 8, the 80 band. A perfect 100 maps to index 10. Red is applied after
            ' green, so it wins when both means fall in the same band.
            chtBnd2.Series(0).Points(Math.Truncate(mySubjectScore(5) / subjectCount / 10)).Color = Drawing.Color.Green
            chtBnd2.Series(0).Points(Math.Truncate(subjectAVE_All(5) / subjectCount / 10)).Color = Drawing.Color.Red

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Lays out the per-question label grid for each subject, then fills each question's answer,
    ''' mark and answer text from the member's answers, and its correct rate from the exam-wide
    ''' rates.
    ''' </summary>
    Private Sub Update_bnd3()
        Dim set_yn = True
        ' Starting vertical offset. Each Update_bnd3_Control_Add call returns the offset for the
        ' next subject, so the subject blocks stack downward.
        Dim begin_y = 53
        Dim lbAns As XRLabel()
        Dim lbMark As XRLabel()
        Dim lbAnsText As XRLabel()
        Dim lbAve As XRLabel()

        '초기화
        For i = 0 To subjectCount - 1
            ' This loop runs outside the Try, so an exception while adding controls is not caught
            ' here.
            begin_y = Update_bnd3_Control_Add(i, subjectExCount(i), begin_y)
        Next

        Try

            For i = 0 To subjectCount - 1
                ' arrBnd3 holds four label arrays per subject, in the order answer, mark, answer
                ' text, rate. Subject i uses positions i*4 to i*4+3.
                lbAns = arrBnd3(0 + i * 4) : lbMark = arrBnd3(1 + i * 4) : lbAnsText = arrBnd3(2 + i * 4) : lbAve = arrBnd3(3 + i * 4)

                Dim spName As String = PublicVars.AdminCode & "..SP_CALDATIA_ANSWER_MARK_SELECT_FOR_PRINT_REPORT"
                Dim sp(2) As SqlParameter
                sp(0) = New SqlParameter("@ExampleIdx", exampleIdx)
                sp(1) = New SqlParameter("@SubjectIdx", subjectIdx(i))
                sp(2) = New SqlParameter("@MemberCode", memberCode)
                DataTable = GetExecProcSelect(spName, sp)

                Dim idx As Integer
                For Each row As DataRow In DataTable.Rows
                    ' Question numbers are 1-based, and the label arrays are 0-based.
                    idx = CInt(row("Question")) - 1

                    lbAns(idx).Text = row("Answer")
                    lbMark(idx).Text = row("Mark")
                    lbAnsText(idx).Text = row("AnswerText")

                    Select Case CBool(row("AnswerTF"))
                        Case False
                            lbAns(idx).ForeColor = Drawing.Color.Red
                            lbMark(idx).ForeColor = Drawing.Color.Red
                            lbAnsText(idx).ForeColor = Drawing.Color.Red
                            lbAve(idx).ForeColor = Drawing.Color.Red
                        ' set_yn is always True here, so this branch handles correct answers and
                        ' resets their colours to black.
                        Case set_yn
                            lbAns(idx).ForeColor = Drawing.Color.Black
                            lbMark(idx).ForeColor = Drawing.Color.Black
                            lbAnsText(idx).ForeColor = Drawing.Color.Black
                            lbAve(idx).ForeColor = Drawing.Color.Black
                    End Select
                Next

                ' The correct-rate query takes no member code, so these rates cover every member
                ' who sat the exam. ReDim shrinks sp to the two parameters this procedure takes.
                spName = PublicVars.AdminCode & "..SP_CALDATIA_CORRECT_RATE_SELECT_FOR_PRINT_REPORT"
                ReDim sp(1)
                sp(0) = New SqlParameter("@ExampleIdx", exampleIdx)
                sp(1) = New SqlParameter("@SubjectIdx", subjectIdx(i))
                DataTable = GetExecProcSelect(spName, sp)
                For Each row As DataRow In DataTable.Rows
                    idx = CInt(row("Question")) - 1

                    ' The case is chosen on the unrounded value, so only exactly 0 or 100 shows as
                    ' a whole number, while 99.6 and 37.5 keep the column's own text.
                    Select Case CDbl(row("Rate"))
                        Case 0, 100
                            lbAve(idx).Text = String.Format("{0}%", CInt(row("Rate")).ToString)
                        Case Else
                            lbAve(idx).Text = String.Format("{0}%", row("Rate").ToString)
                    End Select
                Next
            Next

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

End Class
