' Lets the user pick subjects for the record whose index is passed to the constructor, then prints
' or previews one answer-table report per checked subject. On load, two stored procedures fill the
' title and date labels and the subject list. Each list item carries its subject index in Tag,
' which the print and preview handlers read back.
Imports DevExpress.XtraReports.UI

Public Class frmCaldaTiaAnswerTable
    Private exampleidx As Integer = 0

    Sub New(ByVal inExampleIdx As Integer)

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        exampleidx = inExampleIdx
    End Sub
    Private Sub frmCaldaTiaAnswerTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Update_ExampleInfo()
        Call Update_Subject()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' With nothing checked the user is warned and no report is built.
        If (lvSubject.CheckedItems.Count = 0) Then
            MsgBox("출력할 과목을 선택(체크)하세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If
        Dim rpt As CaldaTiaAnswerReport
        ' Each checked subject gets its own report and its own print job.
        For Each item As ListViewItem In lvSubject.CheckedItems
            rpt = New CaldaTiaAnswerReport(exampleidx, CType(item.Tag, Integer))
            ' Print the report directly.
            Dim printTool As New ReportPrintTool(rpt)
            printTool.Print()
        Next
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        If (lvSubject.CheckedItems.Count = 0) Then
            MsgBox("미리보기할 과목을 선택(체크)하세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If
        Dim rpt As CaldaTiaAnswerReport
        ' Several checked subjects open one preview per subject.
        For Each item As ListViewItem In lvSubject.CheckedItems
            rpt = New CaldaTiaAnswerReport(exampleidx, CType(item.Tag, Integer))
            ' Show the report's preview.
            Dim printTool As New ReportPrintTool(rpt)
            printTool.ShowPreview()
        Next
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub Update_ExampleInfo()
        Dim SQL As String
        Dim rows As DataRow

        Try
            'DB에서 자료를 읽어옴 
            SQL = PublicVars.AdminCode & "..SP_CALDATIA_SELECT"

            Dim param(0) As SqlClient.SqlParameter
            param(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleidx)

            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(SQL, param)

            ' If several rows return, the labels keep the last row. With none, they stay
            ' unchanged.
            For Each rows In ProgramDataBase.DataTable.Rows
                lblExampleTitle.Text = rows("ExampleTitle")
                lblDate.Text = CDate(rows("RegDate")).ToString("yyyy-MM-dd")
            Next

        Catch ex As Exception
            ' Errors are logged under the form caption, not rethrown, so the form still opens.
            ProgramMethod.WriteErrorReport(Text, ex)
        End Try
    End Sub

    Private Sub Update_Subject()
        Dim SQL As String
        Dim rows As DataRow
        Dim item As ListViewItem

        Try
            'DB에서 자료를 읽어옴 
            SQL = PublicVars.AdminCode & "..SP_CALDATIA_SUBJECT_SELECT_FOR_PRINT_ANSWERTABLE"

            Dim param(0) As SqlClient.SqlParameter
            param(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleidx)

            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(SQL, param)
            ' Repainting is suspended while the list is rebuilt. The Finally block ensures
            ' EndUpdate runs even when the query fails.
            lvSubject.BeginUpdate()
            lvSubject.Items.Clear()
            For Each rows In ProgramDataBase.DataTable.Rows
                item = lvSubject.Items.Add(rows.Item("SubjectName").ToString, 0)
                ' Print and preview convert this Tag back to Integer for the report.
                item.Tag = rows.Item("SubjectIdx")
                item = Nothing
            Next

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Text, ex)
        Finally
            lvSubject.EndUpdate()
        End Try
    End Sub
End Class
