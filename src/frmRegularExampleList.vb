''' <summary>
''' Lists the regular exams that match the date range and keyword, and runs actions on the selected
''' exam: editing, marking, resetting marks, deleting, and printing rank tables, item analyses and
''' per-member reports. RegularExampleListUpdate refills the list from a stored procedure and is
''' called again after each change. lvRegularExample_SelectedIndexChanged copies the selected row's
''' title, index, type and date into four fields that the actions read. An exampleIdx of 0 stands
''' for no selection, and each action that needs an exam checks it first and warns if it is 0.
''' </summary>
Public Class frmRegularExampleList

    ''' <summary>
    ''' These four fields mirror the selected row and are cleared together. exampleType 0 means both
    ''' "nothing selected" and 경찰(일반공채), so only exampleIdx tells the empty case apart.
    ''' </summary>
    Private exampleTitle As String = String.Empty
    Private exampleIdx As Integer = 0
    Private exampleType As Integer = 0
    Private exampleRegDate As String = String.Empty

    Private Sub frmRegularExampleList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call RegularExampleListUpdate()
    End Sub

    Private Sub frmRegularExampleList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' 정시시험 목록 가져오기
    ''' </summary>
    Private Sub RegularExampleListUpdate()
        Try
            Cursor = Cursors.WaitCursor

            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_REGULAR_EXAMPLE_LIST_SELECT"
            With MssqlCommand.Parameters
                .Clear()
                .Add("@StartDate", SqlDbType.SmallDateTime).Value = dtpRegDate.fnGetStartDate
                .Add("@EndDate", SqlDbType.SmallDateTime).Value = dtpRegDate.fnGetEndDate
                ' The keyword is sent as typed. After btnRefresh it is an empty string.
                .Add("@Keyword", SqlDbType.VarChar).Value = txtSearch.Text
            End With
            SqlDataReader = MssqlCommand.ExecuteReader
            With lvRegularExample
                .BeginUpdate()
                .Items.Clear()
                ' Calling the selection handler right after clearing resets the four fields, so no
                ' action can use an exam that is no longer listed.
                lvRegularExample_SelectedIndexChanged(lvRegularExample, EventArgs.Empty)

                If SqlDataReader.HasRows = True Then
                    Dim item As ListViewItem
                    ' Read returns False after the last row, which ends the loop. The HasRows
                    ' check above skips the loop for an empty result.
                    Do Until SqlDataReader.Read = False
                        item = .Items.Add(SqlDataReader("ExampleTitle"), 0)
                        ' With this off, each sub-item keeps its own style instead of taking the
                        ' row's.
                        item.UseItemStyleForSubItems = False

                        ' The type's label is shown; the sub-item's Tag keeps the type itself.
                        Select Case CInt(SqlDataReader("ExampleType"))
                            Case 0
                                item.SubItems.Add("경찰(일반공채)").Tag = 0
                            Case 1
                                item.SubItems.Add("경찰(경행경채)").Tag = 1
                            Case 2
                                item.SubItems.Add("공무원").Tag = 2
                        End Select
                        item.SubItems.Add(SqlDataReader("SubjectNames"))
                        item.SubItems.Add(NControlLibrary3.DF.fnFormatDate(CDate(SqlDataReader("RegDate"))))

                        ' The row's Tag holds ExampleIdx as an Integer, and the selection handler
                        ' reads it back into exampleIdx.
                        item.Tag = CInt(SqlDataReader("ExampleIdx"))
                        item = Nothing
                    Loop
                End If

                ' The reader is closed inside the Try, before Finally closes the connection.
                SqlDataReader.Close()
            End With
        Catch ex As Exception
            WriteErrorReport(Text, ex)
        Finally
            ' Finally closes the connection and ends the list update even when the query throws,
            ' so the list is never left suspended.
            MssqlConncetion.Close()
            lvRegularExample.EndUpdate()
            Cursor = Cursors.Default
        End Try

        ' Shows the row count after every refill. For example, 12 rows show as "12건 검색".
        ToolStripStatusLabel1.Text = lvRegularExample.Items.Count.ToString & "건 검색"
    End Sub

    Private Sub btnRefresh_ButtonClick(sender As Object, e As EventArgs) Handles btnRefresh.ButtonClick
        ' Clearing the keyword first makes the refill run with an empty keyword.
        txtSearch.Text = String.Empty
        Call RegularExampleListUpdate()
    End Sub

    Private Sub btnExampleAdd_ButtonClick(sender As Object, e As EventArgs) Handles btnExampleAdd.ButtonClick
        Try
            With New frmRegularExampleRegister
                ' Only an OK result refills the list. Cancelling leaves it as it was.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Call RegularExampleListUpdate()
                End If
                .Dispose()
            End With
        Catch ex As Exception
            WriteErrorReport(Text, ex)
        End Try
    End Sub

    Private Sub btnExampleMod_ButtonClick(sender As Object, e As EventArgs) Handles btnExampleMod.ButtonClick
        Call RegularExampleModify()
    End Sub

    Private Sub lvRegularExample_DoubleClick(sender As Object, e As EventArgs) Handles lvRegularExample.DoubleClick
        Call RegularExampleModify()
    End Sub

    Private Sub RegularExampleModify()
        ' Both the edit button and a double-click come here, so both need a selected exam.
        If exampleIdx = 0 Then
            MsgBox("수정 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        Try
            With New frmRegularExampleRegister(exampleIdx)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Call RegularExampleListUpdate()
                End If
                .Dispose()
            End With
        Catch ex As Exception
            WriteErrorReport(Text, ex)
        End Try
    End Sub

    Private Sub btnExampleMark_ButtonClick(sender As Object, e As EventArgs) Handles btnExampleMark.ButtonClick
        If exampleIdx = 0 Then
            MsgBox("채점 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        Try
            ' frmRegularExampleMark builds the name of the folder it copies the sheets into from
            ' the title passed here.
            With New frmRegularExampleMark(exampleIdx, exampleTitle)
                .ShowDialog()
                .Dispose()
            End With

            GC.Collect()
            GC.WaitForPendingFinalizers()
        Catch ex As Exception
            WriteErrorReport(Text, ex)
        End Try
    End Sub

    Private Sub btnMarkDel_ButtonClick(sender As Object, e As EventArgs) Handles btnMarkDel.ButtonClick
        If exampleIdx = 0 Then
            MsgBox("초기화 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        ' Files are deleted and the action logged only when RemoveQuery returns True.
        If RemoveQuery("정시시험 " & exampleTitle & "의 체크된 값을", "TB_REGULAR_EXAMPLE_MARK", "ExampleIdx", CStr(exampleIdx), False) = True Then
            Dim sheetRoot As String = String.Format("{0}\Ex_Answer_Sheet", Application.StartupPath)

            If IO.Directory.Exists(sheetRoot) = True Then
                For Each dirPath As String In IO.Directory.GetDirectories(sheetRoot)
                    ' Folder names are an 8-digit yyyyMMdd date, an underscore, then the title.
                    ' Characters 1 to 8 are the date and 9 is the underscore, so Mid from 10
                    ' yields the title. Only folders whose title part equals the exam title
                    ' exactly are emptied.
                    If Mid(IO.Path.GetFileName(dirPath), 10) <> exampleTitle Then Continue For
                    ' Only the files are deleted. The dated folders stay in place, empty.
                    For Each FILE_NAME As String In IO.Directory.GetFiles(dirPath)
                        IO.File.Delete(FILE_NAME)
                    Next
                Next
            End If

            Call RegularExampleListUpdate()
            Call AddWorking(WorkingLogDiv.Delete, "정시시험 초기화", exampleTitle, CStr(exampleIdx))
        End If
    End Sub

    Private Sub btnExampleDel_ButtonClick(sender As Object, e As EventArgs) Handles btnExampleDel.ButtonClick
        If exampleIdx = 0 Then
            MsgBox("삭제 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        ' A False result is answered by asking the user to run the reset first.
        If RemoveQuery(exampleTitle & " 시험을", "TB_REGULAR_EXAMPLE", "ExampleIdx", CStr(exampleIdx), False) = True Then
            Call RegularExampleListUpdate()
            Call AddWorking(WorkingLogDiv.Delete, "시험 삭제", exampleTitle, CStr(exampleIdx))
        Else
            MsgBox("초기화 진행 후 시험을 삭제하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
        End If
    End Sub

    ''' <summary>
    ''' 순위표 출력
    ''' </summary>
    Private Sub btnRankTable_ButtonClick(sender As Object, e As EventArgs) Handles btnRankTable.ButtonClick
        If exampleIdx = 0 Then
            MsgBox("순위표를 출력 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        ' exampleRegDate is the formatted text from the date column, not a date value.
        With New frmRegularExampleRankTable(exampleIdx, exampleType, exampleTitle, exampleRegDate)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' 문항분석표 출력
    ''' </summary>
    Private Sub btnAnswerTable_ButtonClick(sender As Object, e As EventArgs) Handles btnAnswerTable.ButtonClick
        If exampleIdx = 0 Then
            MsgBox("문항 분석표를 출력 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        With New frmRegularExampleAnswerTable(exampleIdx)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' 정시시험 일괄 출력
    ''' </summary>
    Private Sub btnTotalPrint_ButtonClick(sender As Object, e As EventArgs) Handles btnTotalPrint.ButtonClick
        Dim memberCode As String = String.Empty

        If exampleIdx = 0 Then
            MsgBox("일괄출력 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        ' Only an explicit No stops the print run.
        If MsgBox(exampleTitle & " 시험을 일괄 출력 하시겠습니까?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' 쿼리문
        Dim strQuery As String = AdminCode & "..SP_REGULAR_EXAMPLE_SELECT_FOR_MEMBERCODE_PRINT"
        Dim spParameter(0) As SqlClient.SqlParameter
        spParameter(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)
        ' One row per member code, and each member's report is built and printed in turn.
        DataTable = GetExecProcSelect(strQuery, spParameter)

        If DataTable.Rows.Count > 0 Then
            For Each row As DataRow In DataTable.Rows
                memberCode = CStr(row("MemberCode"))

                ' The report runs all its queries in its constructor, so each pass queries the
                ' database once more for that member before printing.
                Dim rpt As New RegularExampleMemberReport(exampleType, exampleIdx, memberCode)
                rpt.ShowPrintMarginsWarning = False
                Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(rpt)
                ' Print sends the report to the default printer without showing a print dialog.
                printTool.Print()
                printTool.Dispose()
                ' Both are disposed on each pass, so a long member list does not keep every report
                ' alive.
                rpt.Dispose()
            Next
        End If
    End Sub

    ''' <summary>
    ''' 창닫기
    ''' </summary>
    Private Sub btnClose_ButtonClick(sender As Object, e As EventArgs) Handles btnClose.ButtonClick
        Me.Close()
    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click
        Call RegularExampleListUpdate()
    End Sub

    Private Sub lvRegularExample_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvRegularExample.SelectedIndexChanged
        If lvRegularExample.SelectedItems.Count = 0 Then
            exampleTitle = String.Empty
            exampleIdx = 0
            exampleType = 0
            exampleRegDate = String.Empty
        Else
            ' SubItems(0) is the item's own text, the title.
            exampleTitle = lvRegularExample.SelectedItems.Item(0).SubItems(0).Text
            exampleIdx = CInt(lvRegularExample.SelectedItems.Item(0).Tag)
            ' Reads the type from the Tag set beside the label, not from the label text.
            exampleType = CInt(lvRegularExample.SelectedItems.Item(0).SubItems(1).Tag)
            ' Columns: title, type, subjects, then date.
            exampleRegDate = lvRegularExample.SelectedItems.Item(0).SubItems(3).Text
        End If
    End Sub

    ''' <summary>
    ''' A date change, or Enter in the search box, refills the list at once, the same as the search
    ''' button.
    ''' </summary>
    Private Sub dtpRegDate_DateValueChanged() Handles dtpRegDate.DateValueChanged
        Call RegularExampleListUpdate()
    End Sub

    Private Sub txtSearch_KeyEnter() Handles txtSearch.KeyEnter
        Call RegularExampleListUpdate()
    End Sub

End Class
