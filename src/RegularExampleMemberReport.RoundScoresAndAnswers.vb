' Fills a DevExpress report's per-round score labels and per-question answer tables for one member
' from stored-procedure results. Update_bnd2 writes five scores and a "total/average" cell for up
' to six rounds into the fixed ScoreN_M labels. Depending on reportType, it either runs one query
' per round (types 0 and 2) or one query that returns all rounds (type 1). Update_bnd3 lays out
' label arrays for five subjects, fills each question's answers, colours them by correctness, then
' writes each question's correct rate. Every query result is assigned to the shared
' ProgramDataBase.DataTable, so each table is read fully before the next query replaces it.
Imports DevExpress.XtraReports.UI

Partial Public Class RegularExampleMemberReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Row N of the score table comes from round N+1, so labels ScoreN_1..ScoreN_6 always belong to
    ''' round N. Any reportType other than 0, 1 or 2 matches no Case and leaves every label
    ''' untouched.
    ''' </summary>
    Private Sub Update_bnd2()
        Try
            ' 기본값 설정
            Dim rowcnt As Integer = 0
            ' Six slots, indexes 0 to 5, one example index per round. If the first query returns
            ' fewer than six rows, the unfilled slots keep 0, and the loop below still queries
            ' with @ExampleIdx = 0 for them.
            Dim arrEx(5) As Integer
            ' 보고서 타입
            Select Case reportType
                ' Types 0 and 2 use two steps: first fetch the round identifiers, then fetch
                ' scores one round at a time.
                Case 0, 2
                    ' 번호
                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(
                        String.Format("{0}..SP_REGULAR_EXAMPLE_SIX_ROUND_SELECT_FOR_EXAMPLE_IDX", PublicVars.AdminCode),
                        New SqlClient.SqlParameter("@ExampleType", reportType),
                        New SqlClient.SqlParameter("@RegularCode", regularCode),
                        New SqlClient.SqlParameter("@MemberCode", memberCode)
                    )
                    ' rowcnt counts rows in the order the procedure returns them, so the first row
                    ' becomes round 1. A seventh or later row matches no Case and is skipped,
                    ' though rowcnt still grows.
                    For Each row As DataRow In ProgramDataBase.DataTable.Rows
                        Select Case rowcnt
                            Case 0
                                arrEx(0) = CInt(row("ExampleIdx"))
                            Case 1
                                arrEx(1) = CInt(row("ExampleIdx"))
                            Case 2
                                arrEx(2) = CInt(row("ExampleIdx"))
                            Case 3
                                arrEx(3) = CInt(row("ExampleIdx"))
                            Case 4
                                arrEx(4) = CInt(row("ExampleIdx"))
                            Case 5
                                arrEx(5) = CInt(row("ExampleIdx"))
                        End Select
                        rowcnt += 1
                    Next

                    ' 번호만큼 자동채점 테이블에서 점수 가져옴
                    Dim couns As Integer = 0
                    ' Do ... Loop While with the test at the bottom runs exactly six passes, couns
                    ' = 0 through 5, one for each arrEx slot.
                    Do
                        ' Each pass replaces ProgramDataBase.DataTable, which the round-index loop
                        ' above has already finished reading.
                        ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(
                            String.Format("{0}..SP_REGULAR_EXAMPLE_SIX_ROUND_SELECT_FOR_PRINT_REPORT1", PublicVars.AdminCode),
                            New SqlClient.SqlParameter("@ExampleType", reportType),
                            New SqlClient.SqlParameter("@RegularCode", regularCode),
                            New SqlClient.SqlParameter("@MemberCode", memberCode),
                            New SqlClient.SqlParameter("@ExampleIdx", arrEx(couns))
                        )
                        ' If a round's query returns several rows, each row overwrites the same
                        ' six labels, so the last row is what prints. If it returns none, that
                        ' round's labels keep their previous text.
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            Select Case couns
                                Case 0
                                    Score1_1.Text = CStr(row("Score1"))
                                    Score1_2.Text = CStr(row("Score2"))
                                    Score1_3.Text = CStr(row("Score3"))
                                    Score1_4.Text = CStr(row("Score4"))
                                    Score1_5.Text = CStr(row("Score5"))
                                    ' The sixth cell joins total and average with a slash. For
                                    ' example, Scoretotal 420 and ScoreAVE 84 print as "420/84".
                                    Score1_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                                Case 1
                                    Score2_1.Text = CStr(row("Score1"))
                                    Score2_2.Text = CStr(row("Score2"))
                                    Score2_3.Text = CStr(row("Score3"))
                                    Score2_4.Text = CStr(row("Score4"))
                                    Score2_5.Text = CStr(row("Score5"))
                                    Score2_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                                Case 2
                                    Score3_1.Text = CStr(row("Score1"))
                                    Score3_2.Text = CStr(row("Score2"))
                                    Score3_3.Text = CStr(row("Score3"))
                                    Score3_4.Text = CStr(row("Score4"))
                                    Score3_5.Text = CStr(row("Score5"))
                                    Score3_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                                Case 3
                                    Score4_1.Text = CStr(row("Score1"))
                                    Score4_2.Text = CStr(row("Score2"))
                                    Score4_3.Text = CStr(row("Score3"))
                                    Score4_4.Text = CStr(row("Score4"))
                                    Score4_5.Text = CStr(row("Score5"))
                                    Score4_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                                Case 4
                                    Score5_1.Text = CStr(row("Score1"))
                                    Score5_2.Text = CStr(row("Score2"))
                                    Score5_3.Text = CStr(row("Score3"))
                                    Score5_4.Text = CStr(row("Score4"))
                                    Score5_5.Text = CStr(row("Score5"))
                                    Score5_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                                Case 5
                                    Score6_1.Text = CStr(row("Score1"))
                                    Score6_2.Text = CStr(row("Score2"))
                                    Score6_3.Text = CStr(row("Score3"))
                                    Score6_4.Text = CStr(row("Score4"))
                                    Score6_5.Text = CStr(row("Score5"))
                                    Score6_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                            End Select
                        Next
                        ' couns selects both the arrEx slot to query and the label row to fill, so
                        ' the two stay in step.
                        couns = couns + 1
                    Loop While couns <= 5
                ' Type 1 gets all rounds from one procedure call without an example index. Rows
                ' map to rounds purely by their order.
                Case 1
                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(
                        String.Format("{0}..SP_REGULAR_EXAMPLE_SIX_ROUND_SELECT_FOR_PRINT_REPORT2", PublicVars.AdminCode),
                        New SqlClient.SqlParameter("@ExampleType", reportType),
                        New SqlClient.SqlParameter("@RegularCode", regularCode),
                        New SqlClient.SqlParameter("@MemberCode", memberCode)
                    )
                    ' rowcnt is still 0 here because the Case 0, 2 branch did not run.
                    For Each row As DataRow In ProgramDataBase.DataTable.Rows
                        Select Case rowcnt
                            Case 0
                                Score1_1.Text = CStr(row("Score1"))
                                Score1_2.Text = CStr(row("Score2"))
                                Score1_3.Text = CStr(row("Score3"))
                                Score1_4.Text = CStr(row("Score4"))
                                Score1_5.Text = CStr(row("Score5"))
                                Score1_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                            Case 1
                                Score2_1.Text = CStr(row("Score1"))
                                Score2_2.Text = CStr(row("Score2"))
                                Score2_3.Text = CStr(row("Score3"))
                                Score2_4.Text = CStr(row("Score4"))
                                Score2_5.Text = CStr(row("Score5"))
                                Score2_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                            Case 2
                                Score3_1.Text = CStr(row("Score1"))
                                Score3_2.Text = CStr(row("Score2"))
                                Score3_3.Text = CStr(row("Score3"))
                                Score3_4.Text = CStr(row("Score4"))
                                Score3_5.Text = CStr(row("Score5"))
                                Score3_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                            Case 3
                                Score4_1.Text = CStr(row("Score1"))
                                Score4_2.Text = CStr(row("Score2"))
                                Score4_3.Text = CStr(row("Score3"))
                                Score4_4.Text = CStr(row("Score4"))
                                Score4_5.Text = CStr(row("Score5"))
                                Score4_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                            Case 4
                                Score5_1.Text = CStr(row("Score1"))
                                Score5_2.Text = CStr(row("Score2"))
                                Score5_3.Text = CStr(row("Score3"))
                                Score5_4.Text = CStr(row("Score4"))
                                Score5_5.Text = CStr(row("Score5"))
                                Score5_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                            Case 5
                                Score6_1.Text = CStr(row("Score1"))
                                Score6_2.Text = CStr(row("Score2"))
                                Score6_3.Text = CStr(row("Score3"))
                                Score6_4.Text = CStr(row("Score4"))
                                Score6_5.Text = CStr(row("Score5"))
                                Score6_6.Text = CStr(row("Scoretotal")) & "/" & CStr(row("ScoreAVE"))
                        End Select
                        ' As above, rows past the sixth advance rowcnt but fill nothing.
                        rowcnt += 1
                    Next
            End Select
        Catch ex As Exception
            ' CStr on a DBNull column throws, and so does a missing column. Either way, filling
            ' stops at that label and the error is logged with the report's Text. Labels already
            ' set keep their values.
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Two phases in a fixed order: build label arrays for all five subjects first, then fill them.
    ''' The fill loop reads arrays from arrBnd3, so creation must come first.
    ''' </summary>
    Private Sub Update_bnd3()
        '####################################################################################################################################
        '# DB에서 해당 과목에 맞는 문항정보 취득, 신임과 신임의 문항 수만큼 수험생 답안표시란, 정답표시란 생성, 수험생 답안, 정답 출력
        '####################################################################################################################################
        Dim idx As Integer
        ' pos carries the layout position from one subject to the next. Update_bnd3_Control_Add
        ' gets the current value and returns the value used for the following subject.
        Dim pos As Integer

        ' Create Control
        pos = 53
        For i = 0 To 4
            ' Creation runs outside the Try, so an exception here is not logged by
            ' WriteErrorReport and leaves this method.
            pos = Update_bnd3_Control_Add(i, subjectExCount(i), pos)
        Next

        ' Set Control property
        Dim ctrlMember As XRLabel()
        Dim ctrlCorrectAnswer As XRLabel()
        Dim ctrlCorrect As XRLabel()
        Dim ctrlRate As XRLabel()
        Try
            For i = 0 To 4
                ' arrBnd3 is read as four label arrays per subject at indexes i*4 to i*4+3: member
                ' answer, marked answer, correct answer, rate. For example, subject i = 2 uses
                ' entries 8, 9, 10 and 11.
                ctrlMember = CType(arrBnd3(0 + i * 4), XRLabel())
                ctrlCorrectAnswer = CType(arrBnd3(1 + i * 4), XRLabel())
                ctrlCorrect = CType(arrBnd3(2 + i * 4), XRLabel())
                ctrlRate = CType(arrBnd3(3 + i * 4), XRLabel())

                ' 맞은 것과 틀린 것을 나누어 추출
                ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(
                    String.Format("{0}..SP_REGULAR_EXAMPLE_ANSWER_MARKED_SELECT_FOR_PRINT_REPORT", PublicVars.AdminCode),
                    New SqlClient.SqlParameter("@ExampleIdx", exampleIdx),
                    New SqlClient.SqlParameter("@SubjectIdx", subjectIdx(i)),
                    New SqlClient.SqlParameter("@MemberCode", memberCode),
                    New SqlClient.SqlParameter("@RegularCode", regularCode)
                )
                ' Only questions that come back as rows are written. A question with no row keeps
                ' the text and colour its label had after creation.
                For Each row As DataRow In ProgramDataBase.DataTable.Rows
                    ' Questions are numbered from 1, and the arrays from 0, so question 7 goes to
                    ' index 6. A question number larger than the subject's array raises an
                    ' exception, and the catch then skips the remaining subjects.
                    idx = CInt(row("Question")) - 1                    ' 문항 번호는 1 감해 준다
                    ctrlMember(idx).Text = CStr(row("Answer"))         ' 답안 표시
                    ctrlCorrectAnswer(idx).Text = CStr(row("Mark"))    ' 표시 답안 표시
                    ctrlCorrect(idx).Text = CStr(row("AnswerText"))    ' 정답 표시
                    ' 맞았으면 Foreground.Black, 틀렸으면 Foreground.Red
                    Select Case CBool(row("AnswerTF"))
                        ' The rate label's colour is set here from this member's result, while its
                        ' text is set in the second query below. Both passes must use the same
                        ' question-to-index mapping.
                        Case True
                            ctrlMember(idx).ForeColor = Color.Black
                            ctrlCorrectAnswer(idx).ForeColor = Color.Black
                            ctrlCorrect(idx).ForeColor = Color.Black
                            ctrlRate(idx).ForeColor = Color.Black
                        Case False
                            ctrlMember(idx).ForeColor = Color.Red
                            ctrlCorrectAnswer(idx).ForeColor = Color.Red
                            ctrlCorrect(idx).ForeColor = Color.Red
                            ctrlRate(idx).ForeColor = Color.Red
                    End Select
                Next

                ' 문항별 정답률을 추출
                ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(
                    String.Format("{0}..SP_REGULAR_EXAMPLE_CORRECT_RATE_SELECT_FOR_PRINT_REPORT", PublicVars.AdminCode),
                    New SqlClient.SqlParameter("@ExampleIdx", exampleIdx),
                    New SqlClient.SqlParameter("@SubjectIdx", subjectIdx(i)),
                    New SqlClient.SqlParameter("@RegularCode", regularCode)
                )
                ' This query has no @MemberCode parameter, unlike the answer query above, so the
                ' rate rows depend only on example, subject and regular code.
                For Each row As DataRow In ProgramDataBase.DataTable.Rows
                    idx = CInt(row("Question")) - 1               ' 문항번호-1
                    ' The rate is compared without rounding, so only a rate of exactly 0 or 100
                    ' matches Case 0, 100; 99.6 and 0.4 print as they are.
                    Select Case CDbl(row("Rate"))
                        ' 정답률이 0% 또는 100%이면 정수로 출력
                        Case 0, 100
                            ' CInt drops any fractional formatting from the stored value. A stored
                            ' 100.00, for example, prints as "100%".
                            ctrlRate(idx).Text = String.Format("{0}%", CInt(row("Rate")).ToString)

                        ' 정답률이 0% 보다 크고, 소숫점 이하 자리가 있는 경우, 그대로 출력
                        Case Else
                            ' The text is whatever ToString yields for the stored value, with a
                            ' percent sign appended.
                            ctrlRate(idx).Text = String.Format("{0}%", row("Rate").ToString)
                    End Select
                Next
            Next
        Catch ex As Exception
            ' Subjects filled before the failing one keep their labels. The failing subject and
            ' those after it are left as created.
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

End Class
