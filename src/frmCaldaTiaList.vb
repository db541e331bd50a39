''' <summary>
''' Shows a searchable list of standing tests and launches register, edit, marking, reset, delete,
''' rank-table, item-analysis and batch-print actions for the selected one. CaldaTiaListUpdate fills
''' the ListView from a stored procedure, filtered by the date range and keyword. Selecting a row
''' copies its title, key and formatted date into three fields, which every action reads. A key of 0
''' means nothing is selected, so each action checks it first. Dialogs that can change data trigger
''' a reload of the list when they close with OK.
''' </summary>
Public Class frmCaldaTiaList

    Private exampleTitle As String = String.Empty
    ''' <summary>
    ''' The key of the selected test, taken from the row's Tag; 0 means no row is selected, and
    ''' every action checks for 0 before it runs.
    ''' </summary>
    Private exampleIdx As Integer = 0
    ''' <summary>
    ''' Holds the formatted registration-date text of the selected row, read from sub-item 6, not a
    ''' Date value.
    ''' </summary>
    Private exampleRageDate As String = String.Empty

    Private Sub frmCaldaTiaList_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call CaldaTiaListUpdate()
    End Sub

    Private Sub frmCaldaTiaList_FormClosed(sender As Object, e As FormClosedEventArgs) Handles MyBase.FormClosed
        ' Disposes the form as soon as it is closed.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' 상시시험 목록 가져오기
    ''' </summary>
    Private Sub CaldaTiaListUpdate()
        Try
            ' The wait cursor and the open connection are both released in Finally, whether or not
            ' the query fails.
            Cursor = Cursors.WaitCursor

            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_CALDATIA_LIST_SELECT"
            With MssqlCommand.Parameters
                .Clear()
                ' The date picker supplies both ends of the range, and the search box text is sent
                ' as the keyword even when it is empty.
                .Add("@StartDate", SqlDbType.SmallDateTime).Value = dtpRegDate.fnGetStartDate
                .Add("@EndDate", SqlDbType.SmallDateTime).Value = dtpRegDate.fnGetEndDate
                .Add("@Keyword", SqlDbType.VarChar).Value = txtSearch.Text
            End With
            SqlDataReader = MssqlCommand.ExecuteReader
            With lvCaldaTia
                .BeginUpdate()
                .Items.Clear()
                ' Called directly so the three selection fields reset to empty and 0 after the
                ' list is cleared, without relying on Clear to raise the event.
                lvCaldaTia_SelectedIndexChanged(lvCaldaTia, EventArgs.Empty)

                If SqlDataReader.HasRows = True Then
                    Dim item As ListViewItem
                    Do Until SqlDataReader.Read = False
                        ' Each row starts with the title text and image index 0; the five subject
                        ' names and the date follow as sub-items 1 to 6.
                        item = .Items.Add(SqlDataReader("ExampleTitle"), 0)
                        item.UseItemStyleForSubItems = False

                        item.SubItems.Add(SqlDataReader("SubjectName01"))
                        item.SubItems.Add(SqlDataReader("SubjectName02"))
                        item.SubItems.Add(SqlDataReader("SubjectName03"))
                        item.SubItems.Add(SqlDataReader("SubjectName04"))
                        item.SubItems.Add(SqlDataReader("SubjectName05"))
                        ' Sub-item 6 holds the formatted RegDate, which the selection handler
                        ' later copies into exampleRageDate.
                        item.SubItems.Add(NControlLibrary3.DF.fnFormatDate(CDate(SqlDataReader("RegDate"))))

                        ' The integer key is kept in Tag so the selection handler can read it back
                        ' without showing it in a column.
                        item.Tag = CInt(SqlDataReader("ExampleIdx"))
                        item = Nothing
                    Loop
                End If

                SqlDataReader.Close()
            End With
        Catch ex As Exception
            WriteErrorReport(Text, ex)
        Finally
            MssqlConncetion.Close()
            ' Pairs with BeginUpdate above so the list repaints even when an error interrupts
            ' loading.
            lvCaldaTia.EndUpdate()
            Cursor = Cursors.Default
        End Try

        ' Runs after Finally, so the count shown is whatever rows were loaded, even after an
        ' error.
        ToolStripStatusLabel1.Text = lvCaldaTia.Items.Count.ToString & "건 검색"
    End Sub

    Private Sub btnRefresh_ButtonClick(sender As Object, e As EventArgs) Handles btnRefresh.ButtonClick
        ' Refresh clears only the keyword; the date range stays as it is.
        txtSearch.Text = String.Empty
        Call CaldaTiaListUpdate()
    End Sub

    Private Sub btnExampleAdd_ButtonClick(sender As Object, e As EventArgs) Handles btnExampleAdd.ButtonClick
        Try
            With New frmCaldaTiaRegister
                ' The list reloads only when the register dialog returns OK.
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Call CaldaTiaListUpdate()
                End If
                .Dispose()
            End With
        Catch ex As Exception
            WriteErrorReport(Text, ex)
        End Try
    End Sub

    Private Sub btnExampleMod_ButtonClick(sender As Object, e As EventArgs) Handles btnExampleMod.ButtonClick
        Call CaldaTiaModify()
    End Sub

    Private Sub lvCaldaTia_DoubleClick(sender As Object, e As EventArgs) Handles lvCaldaTia.DoubleClick
        Call CaldaTiaModify()
    End Sub

    Private Sub CaldaTiaModify()
        If exampleIdx = 0 Then
            MsgBox("수정 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        Try
            ' Passing the key opens the register form for an existing test, while the add button
            ' uses the parameterless constructor.
            With New frmCaldaTiaRegister(exampleIdx)
                If .ShowDialog() = Windows.Forms.DialogResult.OK Then
                    Call CaldaTiaListUpdate()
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
            With New frmCaldaTiaMark(exampleIdx, exampleTitle)
                .ShowDialog()
                .Dispose()
            End With

            ' After the marking dialog is disposed, this forces a collection and waits for
            ' finalizers to finish before control returns.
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

        ' Sheet files are deleted, the list reloaded and the log written only when RemoveQuery
        ' returns True for the rows of TB_CALDATIA_MARK with this ExampleIdx.
        If RemoveQuery("상시시험 " & exampleTitle & "의 체크된 값을", "TB_CALDATIA_MARK", "ExampleIdx", CStr(exampleIdx), False) = True Then
            ' Each marking day has its own sheet folder: that day's date in yyyyMMdd form, an
            ' underscore, then the title. The files of every such folder of this title are
            ' deleted; the folders themselves stay.
            Dim sheetRoot As String = String.Format("{0}\Ex_Answer_Sheet", Application.StartupPath)

            ' If the sheet root folder does not exist, no files are touched and the reload and log
            ' still run.
            If IO.Directory.Exists(sheetRoot) = True Then
                For Each dirPath As String In IO.Directory.GetDirectories(sheetRoot)
                    ' Mid is 1-based, so position 10 skips the eight date digits and the
                    ' underscore. For example, a folder named with eight digits then "_Math"
                    ' yields "Math", which is compared with the selected title.
                    If Mid(IO.Path.GetFileName(dirPath), 10) <> exampleTitle Then Continue For
                    For Each FILE_NAME As String In IO.Directory.GetFiles(dirPath)
                        IO.File.Delete(FILE_NAME)
                    Next
                Next
            End If

            Call CaldaTiaListUpdate()
            Call AddWorking(WorkingLogDiv.Delete, "상시시험 초기화", exampleTitle, CStr(exampleIdx))
        End If
    End Sub

    Private Sub btnExampleDel_ButtonClick(sender As Object, e As EventArgs) Handles btnExampleDel.ButtonClick
        If exampleIdx = 0 Then
            MsgBox("삭제 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        If RemoveQuery(exampleTitle & " 시험을", "TB_CALDATIA", "ExampleIdx", CStr(exampleIdx), False) = True Then
            Dim dirPath As String = String.Format("{0}\Ex_Answer_Sheet\{1}_{2}", Application.StartupPath, Now.ToString("yyyyMMdd"), exampleTitle)
            Call CaldaTiaListUpdate()
            Call AddWorking(WorkingLogDiv.Delete, "시험 삭제", exampleTitle, CStr(exampleIdx))
        Else
            ' When RemoveQuery returns False, the user is told to run the reset before deleting
            ' the test.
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

        ' The date argument is the formatted text from the list row, passed on as a string.
        With New frmCaldaTiaRankTable(exampleIdx, exampleTitle, exampleRageDate)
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

        With New frmCaldaTiaAnswerTable(exampleIdx)
            .ShowDialog()
            .Dispose()
        End With
    End Sub

    ''' <summary>
    ''' 상시시험 일괄 출력
    ''' </summary>
    Private Sub btnTotalPrint_ButtonClick(sender As Object, e As EventArgs) Handles btnTotalPrint.ButtonClick
        Dim memberCode As String = String.Empty

        If exampleIdx = 0 Then
            MsgBox("일괄출력 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            Exit Sub
        End If

        ' Choosing No stops the batch print before any query runs.
        If MsgBox(exampleTitle & " 시험을 일괄 출력 하시겠습니까?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.No Then Exit Sub

        ' 쿼리문
        Dim strQuery As String = AdminCode & "..SP_CALDATIA_SELECT_FOR_MEMBERCODE_PRINT"
        ' A one-element array, because the upper bound is 0.
        Dim spParameter(0) As SqlClient.SqlParameter
        spParameter(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)
        ' The result replaces the shared DataTable, which then holds one row per member code to
        ' print.
        DataTable = GetExecProcSelect(strQuery, spParameter)

        If DataTable.Rows.Count > 0 Then
            For Each row As DataRow In DataTable.Rows
                memberCode = CStr(row("MemberCode"))

                ' One report is built and printed per member, and each report and print tool is
                ' disposed inside the loop before the next one.
                Dim rpt As New CaldaTiaMemberReport(exampleIdx, memberCode)
                rpt.ShowPrintMarginsWarning = False
                Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(rpt)
                ' Printing goes straight to the printer without a preview, and the margin warning
                ' is turned off on the line above so no prompt interrupts the loop.
                printTool.Print()
                printTool.Dispose()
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
        Call CaldaTiaListUpdate()
    End Sub

    Private Sub lvCaldaTia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvCaldaTia.SelectedIndexChanged
        If lvCaldaTia.SelectedItems.Count = 0 Then
            exampleTitle = String.Empty
            exampleIdx = 0
            exampleRageDate = String.Empty
        Else
            ' Sub-item 0 is the title text and Tag is the key; both were set when the list was
            ' filled.
            exampleTitle = lvCaldaTia.SelectedItems.Item(0).SubItems(0).Text
            exampleIdx = CInt(lvCaldaTia.SelectedItems.Item(0).Tag)
            exampleRageDate = lvCaldaTia.SelectedItems.Item(0).SubItems(6).Text
        End If
    End Sub

    ''' <summary>
    ''' Changing the date range reloads at once, using the current keyword.
    ''' </summary>
    Private Sub dtpRegDate_DateValueChanged() Handles dtpRegDate.DateValueChanged
        Call CaldaTiaListUpdate()
    End Sub

    ''' <summary>
    ''' Pressing Enter in the search box runs the same search as the search button.
    ''' </summary>
    Private Sub txtSearch_KeyEnter() Handles txtSearch.KeyEnter
        Call CaldaTiaListUpdate()
    End Sub

End Class
