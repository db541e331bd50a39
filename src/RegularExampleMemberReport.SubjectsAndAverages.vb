Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI

Partial Public Class RegularExampleMemberReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' inType is the exam type (0 경찰(일반공채), 1 경찰(경행경채), 2 공무원). The report is filled here,
    ''' once, because Update_bnd3 adds its controls on every call.
    ''' </summary>
    Public Sub New(ByVal inType As Integer, ByVal inExampleIdx As Integer, ByVal inMemberCode As String)
        InitializeComponent()

        ' The constructor arguments go into fields that the Update_ methods send as
        ' stored-procedure parameters, so they must be set before any of the calls below.
        reportType = inType
        exampleIdx = inExampleIdx
        memberCode = inMemberCode

        ' ReDim with 4 gives five slots (0 to 4), one per subject. The arrays given 5 have six
        ' slots, and in subjectAVE_All index 5 holds the total, which Update_Average writes from
        ' ScoreAveTotal.
        ReDim subjectName(4)
        ReDim subjectIdx(4)
        ReDim subjectExCount(4)
        ReDim mySubjectScore(5)
        ReDim subjectAVE_All(5)
        arrBnd3 = New ArrayList

        ' Update_ExamInfo divides by tempSubjectCount, and Update_bnd1 reads subjectAVE_All(5).
        Update_SubjectCount()
        Update_ExamInfo()
        ' Runs after Update_ExamInfo because it sends regularCode and examMemberCount as
        ' parameters.
        Update_Average()
        Update_bnd1()
        Update_bnd2()
        Update_bnd3()
        Update_bnd4()
    End Sub

    ''' <summary>
    ''' 응시 과목 수와 과목별 문항 수
    ''' </summary>
    Private Sub Update_SubjectCount()
        ' A failure is only logged, so the constructor goes on to the remaining Update_ calls with
        ' the counts as they were left.
        Try
            Dim sql As String = String.Format("{0}..SP_REGULAR_EXAMPLE_SELECT_FOR_PRINT_REPORT", PublicVars.AdminCode)
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql,
                New SqlParameter("@ExampleIdx", exampleIdx),
                New SqlParameter("@MemberCode", memberCode),
                New SqlParameter("@ExampleType", reportType))
            ' Each row overwrites the same fields, so with several rows the last one wins. With no
            ' rows, the counts are not assigned here at all.
            For Each ThisRow As DataRow In ProgramDataBase.DataTable.Rows
                tempSubjectCount = CInt(ThisRow.Item("SubjectCount"))
                subjectCount = tempSubjectCount
                For i As Integer = 0 To 4
                    ' Column names are built from the slot number, so i = 0 reads QuestionCount1
                    ' and i = 4 reads QuestionCount5.
                    subjectExCount(i) = CInt(ThisRow.Item("QuestionCount" & (i + 1).ToString))
                Next
            Next
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(MyBase.Text, ex)
        End Try
    End Sub

    ''' <summary>
    ''' 평균성적: 전체 / 상위10% / 상위30%. Needs regularCode and examMemberCount from Update_ExamInfo.
    ''' </summary>
    Private Sub Update_Average()
        Try
            Dim sql As String = String.Format("{0}..SP_REGULAR_EXAMPLE_SCORE_ALL_RATE_FOR_PRINT_REPORT", PublicVars.AdminCode)
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql,
                New SqlParameter("@ExampleIdx", exampleIdx),
                New SqlParameter("@RegularCode", regularCode),
                New SqlParameter("@MemberCount", examMemberCount))
            ' If any column is DBNull, CStr throws. The Catch below then logs it, and the labels
            ' after that column are not set.
            For Each ThisRow As DataRow In ProgramDataBase.DataTable.Rows
                ' Only the overall total is kept as a number, in the slot that Update_bnd1 reads.
                ' The per-subject averages go to the labels only as text.
                subjectAVE_All(5) = CDbl(ThisRow.Item("ScoreAveTotal"))

                ' Labels are named by row and column: the rows are AVE_All, AVE_TOP10 and
                ' AVE_TOP30, and the columns are 01 to 05 for the subject slots plus Total.
                xl_1_AVE_All_01.Text = CStr(ThisRow.Item("ScoreAve01"))
                xl_1_AVE_All_02.Text = CStr(ThisRow.Item("ScoreAve02"))
                xl_1_AVE_All_03.Text = CStr(ThisRow.Item("ScoreAve03"))
                xl_1_AVE_All_04.Text = CStr(ThisRow.Item("ScoreAve04"))
                xl_1_AVE_All_05.Text = CStr(ThisRow.Item("ScoreAve05"))
                xl_1_AVE_All_Total.Text = CStr(ThisRow.Item("ScoreAveTotal"))
                xl_1_AVE_TOP10_01.Text = CStr(ThisRow.Item("Top10Ave01"))
                xl_1_AVE_TOP10_02.Text = CStr(ThisRow.Item("Top10Ave02"))
                xl_1_AVE_TOP10_03.Text = CStr(ThisRow.Item("Top10Ave03"))
                xl_1_AVE_TOP10_04.Text = CStr(ThisRow.Item("Top10Ave04"))
                xl_1_AVE_TOP10_05.Text = CStr(ThisRow.Item("Top10Ave05"))
                xl_1_AVE_TOP10_Total.Text = CStr(ThisRow.Item("Top10AveTotal"))
                xl_1_AVE_TOP30_01.Text = CStr(ThisRow.Item("Top30Ave01"))
                xl_1_AVE_TOP30_02.Text = CStr(ThisRow.Item("Top30Ave02"))
                xl_1_AVE_TOP30_03.Text = CStr(ThisRow.Item("Top30Ave03"))
                xl_1_AVE_TOP30_04.Text = CStr(ThisRow.Item("Top30Ave04"))
                xl_1_AVE_TOP30_05.Text = CStr(ThisRow.Item("Top30Ave05"))
                xl_1_AVE_TOP30_Total.Text = CStr(ThisRow.Item("Top30AveTotal"))
            Next
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(MyBase.Text, ex)
        End Try
    End Sub

End Class
