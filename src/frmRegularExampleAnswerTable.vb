' Shows one regular example's title and registration date, lists its subjects with check boxes,
' and prints or previews an answer report for each checked subject. The constructor stores the
' example index. The Load handler then runs two stored procedures in order, filling the labels and
' then the subject list. Each list item keeps its SubjectIdx in Tag, which the print and preview
' handlers pass with the example index to RegularExampleAnswerReport. Query errors go to
' WriteErrorReport and are not raised.
Imports System.Data.SqlClient
Public Class frmRegularExampleAnswerTable
    ''' <summary>
    ''' Set only by the constructor; both queries and every report use it as the example key.
    ''' </summary>
    Private exampleIdx As Integer = 0
    Sub New(ByVal inExampleIdx As Integer)

        ' 디자이너의 초기화를 호출합니다. 
        InitializeComponent()

        ' InitializeComponent() 호출 뒤의 초기화 코드를 추가합니다.
        exampleIdx = inExampleIdx
    End Sub

    Private Sub frmRegularExampleAnswerTable_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        '기본 예시 정보
        Call Update_ExampleInfo()

        '대목차(과목) 정보 가져오기
        Call Update_Subject()
    End Sub
    Private Sub Update_ExampleInfo()
        '------------------------------------------------------
        '출제범위 조회
        '------------------------------------------------------
        Dim sp_name As String = ""
        Dim sp_params(0) As SqlParameter
        Dim objItem As System.Data.DataRow
        Try
            '조회
            sp_name = PublicVars.AdminCode & "..SP_REGULAR_EXAMPLE_SELECT"
            sp_params(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            DataTable = GetExecProcSelect(sp_name, sp_params)

            '화면표시
            For Each objItem In DataTable.Rows
                Me.lblExampleTitle.Text = objItem("ExampleTitle")
                Me.lblDate.Text = CDate(objItem("RegDate")).ToString("yyyy-MM-dd")
            Next objItem
        Catch ex As Exception
            Call WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    Private Sub Update_Subject()
        '------------------------------------------------------
        '대목차(과목) 조회
        '------------------------------------------------------
        Dim sp_name As String = ""
        Dim sp_params(0) As SqlParameter
        Dim objItem As System.Data.DataRow
        Dim lstItem As ListViewItem

        Try
            '조회
            sp_name = PublicVars.AdminCode & "..SP_REGULAR_EXAMPLE_SUBJECT_SELECT_FOR_PRINT_ANSWERTABLE"
            sp_params(0) = New SqlParameter("@ExampleIdx", exampleIdx)
            DataTable = GetExecProcSelect(sp_name, sp_params)

            '화면표시
            With Me.lvSubject

                ' Redraw stays suspended while items are added; the Finally block calls EndUpdate
                ' even if the query throws.
                .BeginUpdate()
                .Items.Clear()

                For Each objItem In DataTable.Rows
                    ' Every item gets image index 0; Tag carries the subject key used later for
                    ' printing.
                    lstItem = .Items.Add(objItem("SubjectName").ToString, 0)
                    lstItem.Tag = objItem("SubjectIdx")
                Next objItem


            End With


        Catch ex As Exception
            Call WriteErrorReport(Me.Text, ex)
        Finally
            Me.lvSubject.EndUpdate()

        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim objItem As ListViewItem
        Dim report1 As DevExpress.XtraReports.UI.ReportPrintTool

        ' With nothing checked, a warning is shown and no report is built.
        If Me.lvSubject.CheckedItems.Count = 0 Then
            MsgBox("출력할 과목을 선택(체크)하세요.", MsgBoxStyle.Exclamation, "OMR프로")
        Else

            ' A separate report and print job is made for each checked subject, in list order.
            For Each objItem In Me.lvSubject.CheckedItems
                report1 = New DevExpress.XtraReports.UI.ReportPrintTool((New RegularExampleAnswerReport(exampleIdx, CInt(objItem.Tag))))
                report1.Print()
            Next

        End If
    End Sub

    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Dim objItem As ListViewItem
        Dim report1 As DevExpress.XtraReports.UI.ReportPrintTool

        If Me.lvSubject.CheckedItems.Count = 0 Then
            MsgBox("미리보기할 과목을 선택(체크)하세요.", MsgBoxStyle.Exclamation, "OMR프로")
        Else

            ' Each checked subject opens its own preview window.
            For Each objItem In Me.lvSubject.CheckedItems
                report1 = New DevExpress.XtraReports.UI.ReportPrintTool((New RegularExampleAnswerReport(exampleIdx, CInt(objItem.Tag))))
                report1.ShowPreview()
            Next

        End If
    End Sub
End Class
