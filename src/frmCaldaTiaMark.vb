Imports System.Data.SqlClient
Imports OmrMarkEngine.Core

''' <summary>
''' 상시시험 채점: reads the scanned sheets, shows each one against the answer key and, on OK, stores
''' the marks of the known members and keeps a copy of the sheet files.
''' </summary>
Public Class frmCaldaTiaMark

    Private exampleIdx As Integer = 0
    Private exampleTitle As String = String.Empty
    ''' <summary>
    ''' The answer key in sheet order: the subject slots in turn, each subject's questions in order.
    ''' </summary>
    Private answerKey As New List(Of String)

    Public Sub New(inExampleIdx As Integer, inExampleTitle As String)

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        exampleIdx = inExampleIdx
        exampleTitle = inExampleTitle

    End Sub

    Private Sub frmCaldaTiaMark_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblExampleTitle.Text = exampleTitle

        Try
            Cursor = Cursors.WaitCursor

            DataTable = GetExecProcSelect(AdminCode & "..SP_CALDATIA_MARK_ANSWER_SELECT", New SqlParameter("@ExampleIdx", exampleIdx))
            For Each row As DataRow In DataTable.Rows
                answerKey.Add(CStr(row("Answer")))
            Next

            Dim scanFolder As String = My.Settings.OMR_SCAN_FOLDER
            If IO.Path.IsPathRooted(scanFolder) = False Then scanFolder = IO.Path.Combine(Application.StartupPath, scanFolder)

            lvSheet.BeginUpdate()
            lvSheet.Items.Clear()
            For Each sheet As OmrSheet In New OmrScanner(scanFolder).ReadSheets()
                Dim rightCount As Integer = 0
                For i As Integer = 0 To Math.Min(answerKey.Count, sheet.Marks.Length) - 1
                    If sheet.Marks(i) = answerKey(i) Then rightCount += 1
                Next

                Dim item As ListViewItem = lvSheet.Items.Add(IO.Path.GetFileName(sheet.FileName), 0)
                item.SubItems.Add(sheet.MemberCode)

                ' A sheet whose member code is not registered is shown but not stored (Tag stays Nothing).
                DataTable = GetExecProcSelect(AdminCode & "..SP_MEMBER_SELECT_INFO", New SqlParameter("@MemberCode", sheet.MemberCode))
                If DataTable.Rows.Count > 0 Then
                    item.SubItems.Add(CStr(DataTable.Rows(0)("MemberName")))
                    item.Tag = sheet
                Else
                    item.SubItems.Add("미등록 원생")
                    item.ForeColor = Color.Red
                End If

                item.SubItems.Add(rightCount.ToString)
                item.SubItems.Add((answerKey.Count - rightCount).ToString)
            Next
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        Finally
            lvSheet.EndUpdate()
            Cursor = Cursors.Default
        End Try

        lblSheetCount.Text = lvSheet.Items.Count.ToString & "장"
        btnOK.Enabled = answerKey.Count > 0 AndAlso lvSheet.Items.Count > 0
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The folder the list's reset empties: today's date, an underscore, then the title.
        Dim dirPath As String = String.Format("{0}\Ex_Answer_Sheet\{1}_{2}", Application.StartupPath, Now.ToString("yyyyMMdd"), exampleTitle)

        Try
            Cursor = Cursors.WaitCursor
            IO.Directory.CreateDirectory(dirPath)

            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_CALDATIA_MARK_INSERT"

            For Each item As ListViewItem In lvSheet.Items
                If item.Tag Is Nothing Then Continue For
                Dim sheet As OmrSheet = CType(item.Tag, OmrSheet)

                With MssqlCommand.Parameters
                    .Clear()
                    .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdx
                    .Add("@MemberCode", SqlDbType.VarChar).Value = sheet.MemberCode
                    .Add("@Marks", SqlDbType.VarChar).Value = String.Join(",", sheet.Marks)
                End With
                MssqlCommand.ExecuteNonQuery()

                IO.File.Copy(sheet.FileName, String.Format("{0}\{1}", dirPath, IO.Path.GetFileName(sheet.FileName)), True)
            Next

            ShowMsg("채점이 완료되었습니다", 2)
            AddWorking(WorkingLogDiv.Insert, "상시시험 채점", exampleTitle, CStr(exampleIdx))
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            MsgBox("채점에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
            WriteErrorReport(Me.Text, ex)
        Finally
            MssqlConncetion.Close()
            Cursor = Cursors.Default
        End Try
    End Sub

End Class
