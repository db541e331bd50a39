' Fills a DevExpress report with one exam's ranking table just before it prints. The constructor
' stores the exam, type, code and sex filters in fields, and BeforePrint runs UpdateRankTable.
' That method calls two stored procedures with those same four filters: the first fills the header
' labels and the second becomes the grid's data source. Both results pass through the shared
' ProgramDataBase.DataTable, which the second call overwrites.
Imports DevExpress.XtraPrinting
Imports DevExpress.XtraReports.UI
Imports System.Drawing.Printing


Public Class RegularExampleRankReport
    ''' <summary>
    ''' These filters are set only in the constructor and are sent unchanged to both stored
    ''' procedures.
    ''' </summary>
    Dim exampleIdx As Integer = 1
    Dim exampleType As Integer = 0
    Dim regularCode As String = String.Empty
    Dim sexType As String = String.Empty
    Dim isSTD As Boolean = False

    ''' <summary>
    ''' InitializeComponent has to run first, because bgcMemberName does not exist until it does.
    ''' </summary>
    Public Sub New(ByVal inExampleIdx As Integer, ByVal inExampleType As Integer, ByVal inRegularCode As String, ByVal ShowName As Boolean, ByVal SEX As String)
        InitializeComponent()
        exampleIdx = inExampleIdx
        exampleType = inExampleType
        regularCode = inRegularCode
        sexType = SEX
        bgcMemberName.Visible = ShowName
    End Sub

    ''' <summary>
    ''' This runs each time printing starts, so a preview and a later print both reload data from
    ''' the database.
    ''' </summary>
    Private Sub XtraReport2_BeforePrint(sender As Object, e As PrintEventArgs) Handles MyBase.BeforePrint
        UpdateRankTable()
    End Sub

    Private Sub UpdateRankTable()
        Dim MemberCount As Double = 0
        Dim TotalSum As Double = 0

        Try
            Dim sql As String = PublicVars.AdminCode & "..SP_REGULAR_EXAMPLE_SELECT_FOR_PRINT_RANKTABLE"
            ' An upper bound of 3 makes room for four parameters.
            Dim sqlParam() As SqlClient.SqlParameter = New SqlClient.SqlParameter(3) {}
            sqlParam(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)
            sqlParam(1) = New SqlClient.SqlParameter("@ExampleType", exampleType)
            sqlParam(2) = New SqlClient.SqlParameter("@RegularCode", regularCode)
            sqlParam(3) = New SqlClient.SqlParameter("@Sex", sexType)
            ' The first result is kept in the shared DataTable until the second query replaces it.
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, sqlParam)

            ' If there are several rows, the last row's values win. If there are none, the header
            ' labels stay as designed and MemberCount stays 0.
            For Each row As DataRow In ProgramDataBase.DataTable.Rows
                MemberCount = CInt(row("MemberCount"))
                Me.xlExamTitle.Text = CStr(row("ExampleTitle"))
                Me.xlRegDate.Text = CDate(row("RegDate")).ToString("yyyy-MM-dd")
                Me.xlMemberCount.Text = CStr(MemberCount)
            Next

            ' Any other exampleType keeps the captions set in the designer.
            If exampleType = 0 Then
                grdSubject01.Caption = "한국사"
                grdSubject02.Caption = "영어"
                grdSubject03.Caption = "선태과목1"
                grdSubject04.Caption = "선택과목2"
                grdSubject05.Caption = "선택과목3"
            ElseIf exampleType = 1 Then
                grdSubject01.Caption = "형법"
                grdSubject02.Caption = "형사소송법"
                grdSubject03.Caption = "경찰학개론"
                grdSubject04.Caption = "수사"
                grdSubject05.Caption = "행정법"
            ElseIf exampleType = 2 Then
                grdSubject01.Caption = "선태과목1"
                grdSubject02.Caption = "영어"
                grdSubject03.Caption = "한국사"
                grdSubject04.Caption = "선택과목2"
                grdSubject05.Caption = "선택과목3"
            End If

            sql = PublicVars.AdminCode & "..SP_REGULAR_EXAMPLE_SCORE_SELECT_FOR_PRINT_RANKTABLE"
            sqlParam = New SqlClient.SqlParameter(3) {}
            sqlParam(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)
            sqlParam(1) = New SqlClient.SqlParameter("@ExampleType", exampleType)
            sqlParam(2) = New SqlClient.SqlParameter("@RegularCode", regularCode)
            sqlParam(3) = New SqlClient.SqlParameter("@Sex", sexType)
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, sqlParam)
            ' The grid is bound to the same shared DataTable object.
            gcRankTable.DataSource = ProgramDataBase.DataTable

            For Each row As DataRow In ProgramDataBase.DataTable.Rows
                ' A null AVE makes CDbl throw, so control jumps to the Catch and xlAVE is never
                ' set.
                TotalSum += CDbl(row("AVE"))
            Next
            ' MemberCount comes from the first query, not from this table's row count. Example:
            ' AVE values 82, 75, 70 with MemberCount 3 give 227 / 3 = 75.67, shown as 75.7. If the
            ' first query returned no rows, MemberCount is 0 and the average is left blank.
            If MemberCount > 0 Then
                Me.xlAVE.Text = CStr(Math.Round((TotalSum / MemberCount), 1))
            End If

        Catch ex As Exception
            ' The error is logged under the report's Text, and the report still prints whatever
            ' was filled before the failure.
            ProgramMethod.WriteErrorReport(Me.Text, ex)
            Exit Sub
        End Try

    End Sub

End Class
