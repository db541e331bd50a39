' Just before printing, this report fills its header labels and an answer grid for one example and
' subject pair by calling two stored procedures through ProgramDataBase. Both queries take the two
' indexes kept by the constructor. Each query writes its result into the shared
' ProgramDataBase.DataTable, so the header loop must finish before the grid query replaces that
' table. A cell-style handler colours the correct-rate column in bands ten points wide. Exceptions
' in each step are caught and passed to ProgramMethod.WriteErrorReport.
Imports System.Drawing.Printing
Imports DevExpress.XtraGrid.Views.Grid

Public Class RegularExampleAnswerReport
    Dim exampleIdx As Integer = 0
    Dim subjectIdx As Integer = 0

    Public Sub New(ByVal inExampleIdx As Integer, ByVal inSubjectIdx As Integer)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤 초기화 코드를 추가하세요.
        exampleIdx = inExampleIdx
        subjectIdx = inSubjectIdx

    End Sub


    ''' <summary>
    ''' ExampleInfo runs first because both methods overwrite ProgramDataBase.DataTable, and the
    ''' grid must end up bound to the answer-table result.
    ''' </summary>
    Private Sub XtraReport3_BeforePrint(ByVal sender As Object, ByVal e As PrintEventArgs) Handles Me.BeforePrint
        ExampleInfo()

        AnswerTable()
    End Sub

    Private Sub ExampleInfo()
        Try
            ' The procedure is named as database..procedure, with the database taken from
            ' PublicVars.AdminCode.
            Dim StoredName As String = PublicVars.AdminCode & "..SP_REGULAR_EXAMPLE_SELECT_FOR_ANSWERTABLE"
            Dim sqlParameterArr As SqlClient.SqlParameter() = New SqlClient.SqlParameter() {
                    New SqlClient.SqlParameter("@ExampleIdx", exampleIdx),
                    New SqlClient.SqlParameter("@SubjectIdx", subjectIdx)
                                                                                                    }


            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(StoredName, sqlParameterArr)
            ' Each row overwrites the same labels, so with several rows the last one wins. With no
            ' rows, the labels keep their designer text.
            For Each row As DataRow In ProgramDataBase.DataTable.Rows
                xlExamTitle.Text = String.Format("{0} 문항분석표", row("ExampleTitle"))
                xlMemberCount.Text = CStr(row("ExamMemberCount"))
                xlRegDate.Text = CDate(row("RegDate")).ToString("yyyy-MM-dd")
                xlSubjectName.Text = CStr(row("SubjectName"))
                ' A null average leaves xlScore as it was, rather than passing DBNull to CStr.
                If Not IsDBNull(row("ScoreAve")) Then
                    xlScore.Text = CStr(row("ScoreAve"))
                End If
            Next
        Catch ex As Exception
            Call ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    Private Sub AnswerTable()
        Try
            Dim StoredName As String = PublicVars.AdminCode & "..SP_REGULAR_EXAMPLE_ANSWERTABLE_SELECT_FOR_PRINT"
            Dim sqlParameterArr As SqlClient.SqlParameter() = New SqlClient.SqlParameter() {
                    New SqlClient.SqlParameter("@ExampleIdx", exampleIdx),
                    New SqlClient.SqlParameter("@SubjectIdx", subjectIdx)
                                                                                                    }


            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(StoredName, sqlParameterArr)
            ' The grid is designed with columns Answer1 to Answer7. Any of these that the result
            ' lacks is hidden. For example, a result with Answer1 to Answer4 hides Answer5 to
            ' Answer7. Nothing here makes a hidden column visible again.
            For i As Integer = 1 To 7
                If IsNothing(ProgramDataBase.DataTable.Columns("Answer" & i)) Then
                    gvAnswerTable.Columns("Answer" & i).Visible = False
                End If
            Next
            gcAnswerTable.DataSource = ProgramDataBase.DataTable
        Catch ex As Exception
            Call ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    Private Sub gvAnswerTable_RowCellStyle(sender As Object, e As RowCellStyleEventArgs) Handles gvAnswerTable.RowCellStyle
        Try

            Dim View As GridView = CType(sender, GridView)
            Select Case e.Column.FieldName
                Case "CorrectRate" '정답률
                    ' CInt rounds a fractional rate to the nearest whole number, with ties going
                    ' to the even number, so 89.5 becomes 90 and gets the top band. A rate of 73
                    ' falls in the 70 band. A null cell makes CInt throw, and the Catch below logs
                    ' it.
                    Dim correctRateVal As Integer = CInt(e.CellValue)
                    If correctRateVal >= 90 Then
                        e.Appearance.BackColor = Color.FromArgb(99, 190, 123)
                    ElseIf correctRateVal >= 80 Then
                        e.Appearance.BackColor = Color.FromArgb(131, 200, 125)
                    ElseIf correctRateVal >= 70 Then
                        e.Appearance.BackColor = Color.FromArgb(163, 209, 127)
                    ElseIf correctRateVal >= 60 Then
                        e.Appearance.BackColor = Color.FromArgb(212, 223, 130)
                    ElseIf correctRateVal >= 50 Then
                        e.Appearance.BackColor = Color.FromArgb(250, 234, 132)
                    ElseIf correctRateVal >= 40 Then
                        e.Appearance.BackColor = Color.FromArgb(252, 184, 122)
                    ElseIf correctRateVal >= 30 Then
                        e.Appearance.BackColor = Color.FromArgb(250, 144, 114)
                    ElseIf correctRateVal >= 20 Then
                        e.Appearance.BackColor = Color.FromArgb(248, 105, 107)
                    ElseIf correctRateVal >= 10 Then
                        e.Appearance.BackColor = Color.FromArgb(245, 57, 59)
                    ElseIf correctRateVal >= 0 Then
                        e.Appearance.BackColor = Color.FromArgb(250, 6, 9)
                    End If

            End Select
        Catch ex As Exception
            Call ProgramMethod.WriteErrorReport(String.Format("{0}::{1}", Me.Text, "gvMember_RowCellStyle"), ex)
        End Try

    End Sub
End Class
