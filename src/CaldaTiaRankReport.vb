' Builds a printable exam rank report that refreshes itself each time it is about to print,
' querying first the exam's header details and then each member's scores and ranks for the grid.
' The constructor sets the exam index, the member-name column's visibility and the adjusted-score
' flag, which the refresh reads. That flag picks the score procedure and marks the title. Any
' exception during the refresh goes to WriteErrorReport.
Imports DevExpress.XtraGrid

Public Class CaldaTiaRankReport
    Private exampleIdx As Integer = 1
    Private isSTD As Boolean = False
    Public Sub New(inExampleIdx As Integer, inShowName As Boolean, Optional inSTD As Boolean = False)


        InitializeComponent()
        exampleIdx = inExampleIdx
        bgcMemberName.Visible = inShowName
        isSTD = inSTD
    End Sub

    ''' <summary>
    ''' Reloading on every BeforePrint means each print or preview shows current data.
    ''' </summary>
    Private Sub CaldaTiaRankTable_BeforePrint(sender As Object, e As Printing.PrintEventArgs) Handles Me.BeforePrint
        UpdateRankTable()
    End Sub
    Private Sub UpdateRankTable()
        Dim Cmd As String
        Dim Params() As SqlClient.SqlParameter
        Dim dr As DataRow
        Dim SubjectNames() As String = {"", "", "", "", ""}
        Dim MemberCount As Integer = 0
        Dim AveScoreTotal As Double = 0
        Dim SubjectCount As Integer = 0


        Try
            Cmd = AdminCode & "..SP_CALDATIA_SELECT_FOR_PRINT_RANKTABLE"
            '시험회차 정보를 불러온다.
            ReDim Params(0)
            Params(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)

            DataTable = GetExecProcSelect(Cmd, Params)

            ' If several rows come back, the last row's values win; with no rows, captions stay
            ' empty and MemberCount stays 0.
            For Each dr In DataTable.Rows
                SubjectNames(0) = dr("SubjectName01")
                SubjectNames(1) = dr("SubjectName02")
                SubjectNames(2) = dr("SubjectName03")
                SubjectNames(3) = dr("SubjectName04")
                SubjectNames(4) = dr("SubjectName05")

                MemberCount = dr("MemberCount")

                xlExamTitle.Text = dr("ExampleTitle")
                If isSTD Then
                    xlExamTitle.Text &= "(조정점수)"
                End If
                xlRegDate.Text = CDate(dr("RegDate")).ToString("yyyy-MM-dd")
                xlMemberCount.Text = MemberCount

            Next

            grdSubject01.Caption = SubjectNames(0)
            grdSubject02.Caption = SubjectNames(1)
            grdSubject03.Caption = SubjectNames(2)
            grdSubject04.Caption = SubjectNames(3)
            grdSubject05.Caption = SubjectNames(4)

            '실제 과목수를 구한다.
            For i = 0 To 4
                ' Only non-empty names are counted, so a blank fifth subject gives a count of 4.
                If SubjectNames(i).Length > 0 Then
                    SubjectCount += 1
                End If
            Next

            Select Case isSTD
                Case True
                    Cmd = AdminCode & "..SP_CALDATIA_STD_SELECT_FOR_PRINT_RANKTABLE"
                    '해당 점수와 석차를 구한다.
                    ReDim Params(0)
                    Params(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)
                    DataTable = GetExecProcSelect(Cmd, Params)
                Case Else
                    Cmd = AdminCode & "..SP_CALDATIA_SCORE_SELECT_FOR_PRINT_RANKTABLE"
                    '해당 점수와 석차를 구한다.
                    ReDim Params(0)
                    Params(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)
                    DataTable = GetExecProcSelect(Cmd, Params)
            End Select


            gcRankTable.DataSource = DataTable

            ' The report average sums AVE over the score rows and divides by the header's member
            ' count, not by the row count: AVE values 80, 90 and 70 with MemberCount 3 give 240 /
            ' 3 = 80.0.
            For Each dr In DataTable.Rows
                AveScoreTotal += CDbl(dr("AVE"))
            Next

            ' A zero member count leaves the average blank instead of dividing by zero.
            If MemberCount > 0 Then
                xlAVE.Text = Math.Round(AveScoreTotal / MemberCount, 1)
            Else
                xlAVE.Text = ""
            End If
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

End Class
