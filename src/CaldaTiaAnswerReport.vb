' A printable DevExpress report of per-question answer analysis for one exam and subject, chosen
' by the two indices passed to the constructor. Just before printing, it runs two stored
' procedures in a fixed order: the first fills the header labels, the second supplies the answer
' grid's rows. Both results pass through the shared ProgramDataBase.DataTable, and the grid ends
' up bound to the second one. A cell-style handler shades each correct-rate cell on a red-to-green
' scale.
Imports System.Data.SqlClient
Imports DevExpress.XtraPrinting

Public Class CaldaTiaAnswerReport
    Private intExampleIdx As Integer = 0
    Private intSubjectIdx As Integer = 0
    Public Sub New(ByVal ExampleIdx As Integer, ByVal SubjectIdx As Integer)

        ' 이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' These indices are kept for BeforePrint, where they become the @ExampleIdx and
        ' @SubjectIdx parameters of both procedures.
        intExampleIdx = ExampleIdx
        intSubjectIdx = SubjectIdx
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    ''' <summary>
    ''' ExampleInfo must run first: AnswerTable replaces ProgramDataBase.DataTable, and the grid
    ''' binds to that replacement.
    ''' </summary>
    Private Sub XtraReport3_BeforePrint(sender As Object, e As System.Drawing.Printing.PrintEventArgs) Handles Me.BeforePrint

        ExampleInfo()
        AnswerTable()

    End Sub

    Private Sub ExampleInfo()
        Dim sqlcmd As String
        Dim sqlParam As SqlParameter()
        Try

            ' AdminCode supplies the database name, so "db..proc" calls the procedure in that
            ' database's default schema.
            sqlcmd = PublicVars.AdminCode + "..SP_CALDATIA_SELECT_FOR_ANSWERTABLE"
            ReDim sqlParam(1)
            sqlParam(0) = New SqlParameter("@ExampleIdx", intExampleIdx)
            sqlParam(1) = New SqlParameter("@SubjectIdx", intSubjectIdx)

            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sqlcmd, sqlParam)

            ' Each row overwrites the same labels, so the last row wins; with no rows the labels
            ' keep their designer text.
            For Each row As DataRow In ProgramDataBase.DataTable.Rows
                xlExamTitle.Text = String.Format("{0} 문항분석표", row("ExampleTitle"))
                xlMemberCount.Text = CType(row("ExamMemberCount"), String)
                xlRegDate.Text = CType(row("RegDate"), Date).ToString("yyyy-MM-dd")
                xlSubjectName.Text = CType(row("SubjectName"), String)
                xlScore.Text = CType(row("ScoreAve"), String)

            Next

        Catch ex As Exception
            ' Errors are logged and swallowed, so the report still prints with whatever was
            ' filled.
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    Private Sub AnswerTable()
        Dim sqlcmd As String
        Dim sqlParam As SqlParameter()
        Try
            sqlcmd = PublicVars.AdminCode + "..SP_CALDATIA_ANSWERTABLE_SELECT_FOR_PRINT"
            ReDim sqlParam(1)
            sqlParam(0) = New SqlParameter("@ExampleIdx", intExampleIdx)
            sqlParam(1) = New SqlParameter("@SubjectIdx", intSubjectIdx)

            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sqlcmd, sqlParam)

            ' Hides the grid columns Answer1 to Answer7 that the result lacks; a result with
            ' Answer1 to Answer5 hides columns 6 and 7.
            For i As Integer = 1 To 7

                If (IsNothing(ProgramDataBase.DataTable.Columns("Answer" & i))) Then
                    gvAnswerTable.Columns("Answer" & i).Visible = False
                End If

            Next

            gcAnswerTable.DataSource = ProgramDataBase.DataTable

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    Private Sub gvAnswerTable_RowCellStyle(sender As Object, e As DevExpress.XtraGrid.Views.Grid.RowCellStyleEventArgs) Handles gvAnswerTable.RowCellStyle
        Try
            Dim nowField As String = e.Column.FieldName
            Select Case nowField
                Case "CorrectRate"
                    Dim ratecellVal As Object = e.CellValue
                    ' CellValue is an Object and is compared late-bound, in bands of 10: a value
                    ' of 85 fails >= 90 but passes >= 80. Values below 0 get no color.
                    If ratecellVal >= 90 Then
                        e.Appearance.BackColor = Color.FromArgb(99, 190, 123)
                    ElseIf ratecellVal >= 80 Then
                        e.Appearance.BackColor = Color.FromArgb(131, 200, 125)
                    ElseIf ratecellVal >= 70 Then
                        e.Appearance.BackColor = Color.FromArgb(163, 209, 127)
                    ElseIf ratecellVal >= 60 Then
                        e.Appearance.BackColor = Color.FromArgb(212, 223, 130)
                    ElseIf ratecellVal >= 50 Then
                        e.Appearance.BackColor = Color.FromArgb(250, 234, 132)
                    ElseIf ratecellVal >= 40 Then
                        e.Appearance.BackColor = Color.FromArgb(252, 184, 122)
                    ElseIf ratecellVal >= 30 Then
                        e.Appearance.BackColor = Color.FromArgb(250, 144, 114)
                    ElseIf ratecellVal >= 20 Then
                        e.Appearance.BackColor = Color.FromArgb(248, 105, 107)
                    ElseIf ratecellVal >= 10 Then
                        e.Appearance.BackColor = Color.FromArgb(245, 57, 59)
                    ElseIf ratecellVal >= 0 Then
                        e.Appearance.BackColor = Color.FromArgb(250, 6, 9)
                    End If
            End Select
        Catch ex As Exception
            ' A failure in one cell is logged and only that cell loses its shading.
            ProgramMethod.WriteErrorReport(String.Format("{0}::{1}", Me.Text, "gvMember_RowCellStyle"), ex)
        End Try
    End Sub
End Class
