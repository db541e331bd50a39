''' <summary>
''' Shows a member browser. Picking a group or entering a search name fills lvMember through a
''' stored procedure, and selecting a member loads that member's exams into two lists, each filtered
''' by its own registration date range. Selection handlers store the chosen member code and name,
''' and the chosen exam index and type, in private fields. The modify, delete and report actions
''' read those fields, so they act only on what was last selected. Every load clears its list and
''' calls that list's selection handler directly, which resets the matching fields to empty or zero.
''' The two exam loaders share one connection, command and reader that are not declared in this
''' class, opening and closing the connection around each call.
''' </summary>
Public Class frmMemberInfo

    Private groupIdx As Integer = 0
    ''' <summary>
    ''' Empty whenever no member row is selected; modify, delete and both reports test its length to
    ''' decide whether a member is chosen.
    ''' </summary>
    Private memberCode As String = String.Empty
    Private memberName As String = String.Empty
    ''' <summary>
    ''' ExampleIdx taken from the Tag of the selected lvCaldaTia row; 0 means no exam is selected on
    ''' that tab.
    ''' </summary>
    Private caldaTiaIdx As Integer = 0
    Private RegularExampleIdx As Integer = 0
    ''' <summary>
    ''' 0, 1 or 2, recovered from the label of the selected lvRegularExample row and passed to the
    ''' report together with RegularExampleIdx.
    ''' </summary>
    Private RegularExampleType As Integer = 0

    Private Sub frmMemberInfo_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' The first load uses groupIdx 0 and whatever text is in the search box.
        MemberList()

    End Sub

    ''' <summary>
    ''' Reloads lvMember from SP_MEMBER_SELECT_LIST using the current group and search text; each
    ''' item's text and Tag both carry MemberCode, and subitem 1 carries the name.
    ''' </summary>
    Private Sub MemberList()

        Dim SelRow As DataRow

        Try

            Dim ExecProcNm As String

            Me.Cursor = Cursors.WaitCursor

            ExecProcNm = AdminCode & "..SP_MEMBER_SELECT_LIST"

            Dim SPParas(1) As SqlClient.SqlParameter

            SPParas(0) = New SqlClient.SqlParameter("@GroupIdx", groupIdx)
            SPParas(1) = New SqlClient.SqlParameter("@SearchName", txtSearchName.Text)

            DataTable = GetExecProcSelect(ExecProcNm, SPParas)

            lvMember.Items.Clear()
            ' Calling the handler after clearing empties memberCode and memberName, so a member
            ' that is no longer listed cannot be modified, deleted or reported.
            lvMember_SelectedIndexChanged(lvMember, EventArgs.Empty)

            lvMember.BeginUpdate()

            If DataTable.Rows.Count > 0 Then

                For Each SelRow In DataTable.Rows

                    Dim vcItem As ListViewItem = lvMember.Items.Add(CStr(SelRow("MemberCode")), 0)

                    ' Any MemberSex value other than this literal gets image 1.
                    If CStr(SelRow("MemberSex")) = "남자" Then
                        vcItem.ImageIndex = 0
                    Else
                        vcItem.ImageIndex = 1
                    End If

                    vcItem.UseItemStyleForSubItems = False
                    vcItem.SubItems.Add(CStr(SelRow("MemberName")))
                    vcItem.Tag = CStr(SelRow("MemberCode"))
                    vcItem = Nothing

                Next

            End If

        Catch ex As Exception

            ' The error is reported, and the list keeps whatever rows were added before the
            ' failure.
            WriteErrorReport(Me.Text, ex)

        Finally

            ' This runs even after an error, so the count shown is the number of rows actually
            ' added.
            ToolStripStatusLabel1.Text = lvMember.Items.Count & "명 검색"

            lvMember.EndUpdate()

            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Loads the selected member's exams from SP_MEMBER_CALDATIA_LIST within the dtpAlwaysRegDate
    ''' range; each row's Tag holds ExampleIdx, which becomes caldaTiaIdx when the row is selected.
    ''' </summary>
    Private Sub MemberCaldaTia()

        Try
            Me.Cursor = Cursors.WaitCursor

            ' The connection is opened here and closed in Finally, so it must already be closed
            ' when this runs; the reader is closed before Finally closes the connection.
            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_MEMBER_CALDATIA_LIST"

            With MssqlCommand.Parameters

                ' Parameters are cleared first because MemberRegularExample reuses the same
                ' command object.
                .Clear()
                .Add("@StartDate", SqlDbType.SmallDateTime).Value = dtpAlwaysRegDate.fnGetStartDate
                .Add("@EndDate", SqlDbType.SmallDateTime).Value = dtpAlwaysRegDate.fnGetEndDate
                ' With no member selected, this sends an empty code.
                .Add("@MemberCode", SqlDbType.VarChar).Value = memberCode

            End With

            SqlDataReader = MssqlCommand.ExecuteReader

            lvCaldaTia.BeginUpdate()

            lvCaldaTia.Items.Clear()
            ' Resets caldaTiaIdx to 0 because the list is now empty.
            lvCaldaTia_SelectedIndexChanged(lvCaldaTia, EventArgs.Empty)

            If SqlDataReader.HasRows Then

                While SqlDataReader.Read

                    Dim vxItem As ListViewItem = lvCaldaTia.Items.Add(SqlDataReader("ExampleTitle").ToString, 0)
                    vxItem.UseItemStyleForSubItems = False
                    vxItem.Tag = SqlDataReader("ExampleIdx")
                    vxItem.SubItems.Add(NControlLibrary3.DF.fnFormatDate(CDate(SqlDataReader("RegDate"))))
                    vxItem = Nothing

                End While

            End If

            SqlDataReader.Close()

        Catch ex As Exception

            WriteErrorReport(Me.Text, ex)

        Finally

            MssqlConncetion.Close()
            lvCaldaTia.EndUpdate()
            Me.Cursor = Cursors.Default

        End Try

    End Sub

    ''' <summary>
    ''' Follows the same pattern as MemberCaldaTia, against SP_MEMBER_REGUALR_EXAMPLE_LIST and the
    ''' dtpRegularRegDate range, and adds an exam-type label as the first column.
    ''' </summary>
    Private Sub MemberRegularExample()
        Dim ExmKindDiv As String = String.Empty
        Dim ForColor As Color = Nothing

        Try

            Me.Cursor = Cursors.WaitCursor

            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_MEMBER_REGUALR_EXAMPLE_LIST"

            With MssqlCommand.Parameters

                .Clear()
                .Add("@StartDate", SqlDbType.SmallDateTime).Value = dtpRegularRegDate.fnGetStartDate
                .Add("@EndDate", SqlDbType.SmallDateTime).Value = dtpRegularRegDate.fnGetEndDate
                .Add("@MemberCode", SqlDbType.VarChar).Value = memberCode

            End With

            SqlDataReader = MssqlCommand.ExecuteReader

            lvRegularExample.BeginUpdate()

            lvRegularExample.Items.Clear()
            lvRegularExample_SelectedIndexChanged(lvRegularExample, EventArgs.Empty)

            If SqlDataReader.HasRows Then

                While SqlDataReader.Read


                    ' ExampleType 0 and 1 get blue labels and 2 a green one. Any other value
                    ' matches no case, so the row reuses the label and colour of the previous row,
                    ' or an empty label and empty colour if it is the first row.
                    Select Case CInt(SqlDataReader("ExampleType"))

                        Case Is = 0
                            ExmKindDiv = "경찰(일반공채)"
                            ForColor = Color.Blue

                        Case Is = 1
                            ExmKindDiv = "경찰(경행경채)"
                            ForColor = Color.Blue

                        Case Is = 2
                            ExmKindDiv = "공무원"
                            ForColor = Color.Green

                    End Select

                    Dim vxItem As ListViewItem = lvRegularExample.Items.Add(ExmKindDiv, 0)
                    vxItem.ForeColor = ForColor
                    vxItem.UseItemStyleForSubItems = False
                    vxItem.SubItems.Add(CStr(SqlDataReader("ExampleTitle")))
                    vxItem.SubItems.Add(NControlLibrary3.DF.fnFormatDate(CDate(SqlDataReader("RegDate"))))
                    ' Tag carries ExampleIdx, and the selection handler turns the label back into
                    ' the type: a row with ExampleType 1 gets the second label, and selecting it
                    ' sets RegularExampleType to 1.
                    vxItem.Tag = SqlDataReader("ExampleIdx")
                    vxItem = Nothing

                End While

            End If

            SqlDataReader.Close()

        Catch ex As Exception

            WriteErrorReport(Me.Text, ex)

        Finally

            MssqlConncetion.Close()
            lvRegularExample.EndUpdate()
            Me.Cursor = Cursors.Default

        End Try


    End Sub

    ''' <summary>
    ''' Changing the group reloads the members with the new groupIdx and the current search text.
    ''' </summary>
    Private Sub tvMemberGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles tvMemberGroup.SelectedIndexChanged

        Try

            groupIdx = tvMemberGroup.GetSelectedGroupIdx

            MemberList()

        Catch ex As Exception

            WriteErrorReport(Me.Text, ex)

        End Try

    End Sub

    ''' <summary>
    ''' Both exam lists are loaded only when a member row is selected.
    ''' </summary>
    Private Sub lvMember_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvMember.SelectedIndexChanged

        If lvMember.SelectedItems.Count = 0 Then

            memberCode = String.Empty
            memberName = String.Empty

        Else

            ' Tag holds MemberCode as set in MemberList, and subitem 1 holds the name.
            memberCode = lvMember.SelectedItems(0).Tag
            memberName = lvMember.SelectedItems(0).SubItems(1).Text

            MemberCaldaTia()
            MemberRegularExample()

        End If

    End Sub

    Private Sub lvCaldaTia_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvCaldaTia.SelectedIndexChanged

        If lvCaldaTia.SelectedItems.Count = 0 Then

            caldaTiaIdx = 0

        Else

            caldaTiaIdx = lvCaldaTia.SelectedItems(0).Tag

        End If

    End Sub

    Private Sub lvRegularExample_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvRegularExample.SelectedIndexChanged

        If lvRegularExample.SelectedItems.Count = 0 Then

            RegularExampleIdx = 0
            RegularExampleType = 0

        Else

            RegularExampleIdx = lvRegularExample.SelectedItems(0).Tag
            ' The type is read back from the first-column label, so these strings must match those
            ' written in MemberRegularExample; a label that matches none of them leaves
            ' RegularExampleType unchanged.
            Dim examKind As String = lvRegularExample.SelectedItems(0).SubItems(0).Text

            If examKind = "경찰(일반공채)" Then
                RegularExampleType = 0
            ElseIf examKind = "경찰(경행경채)" Then
                RegularExampleType = 1
            ElseIf examKind = "공무원" Then
                RegularExampleType = 2
            End If

        End If


    End Sub

    ''' <summary>
    ''' Pressing Enter in the search box reruns the search within the current group.
    ''' </summary>
    Private Sub txtSearchName_KeyEnter() Handles txtSearchName.KeyEnter

        MemberList()

    End Sub


    Private Sub btnRefresh_ButtonClick(sender As Object, e As EventArgs) Handles btnRefresh.ButtonClick

        ' Clearing the text first makes the reload list every member of the current group.
        txtSearchName.Text = String.Empty

        MemberList()

    End Sub

    Private Sub btnMemberAdd_ButtonClick(sender As Object, e As EventArgs) Handles btnMemberAdd.ButtonClick

        Try

            ' Constructed without a member code; the list is reloaded only when the dialog returns
            ' OK.
            Dim vcFrmSub As New frmMemberRegister

            If vcFrmSub.ShowDialog = Windows.Forms.DialogResult.OK Then

                MemberList()

            End If

            vcFrmSub.Dispose()

        Catch ex As Exception

            WriteErrorReport(Me.Text, ex)

        End Try

    End Sub

    Private Sub btnMemberMod_ButtonClick(sender As Object, e As EventArgs) Handles btnMemberMod.ButtonClick

        MemberModify()

    End Sub

    Private Sub lvMember_DoubleClick(sender As Object, e As EventArgs) Handles lvMember.DoubleClick

        MemberModify()

    End Sub

    ''' <summary>
    ''' Used by both the modify button and a double-click on a member; it reloads only when the
    ''' register form, given the selected code, returns OK.
    ''' </summary>
    Private Sub MemberModify()

        Try

            If memberCode.Length = 0 Then

                MsgBox("수정 할 원생을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")

            Else

                Dim vcFrmSub As New frmMemberRegister(memberCode)

                If vcFrmSub.ShowDialog = DialogResult.OK Then

                    MemberList()

                End If

                vcFrmSub.Dispose()

            End If

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    Private Sub btnMemberDel_ButtonClick(sender As Object, e As EventArgs) Handles btnMemberDel.ButtonClick

        ' An empty memberCode means no member row is selected.
        If memberCode.Length = 0 Then
            MsgBox("삭제 할 원생을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
        Else

            ' Marks in TB_CALDATIA_MARK are removed, and the deletion logged, only when
            ' removing the member row returns True.
            If RemoveQuery(memberName & " 원생을", "TB_MEMBER", "MemberCode", memberCode, False) Then

                RemoveQuery("", "TB_CALDATIA_MARK", "MemberCode", memberCode, True)
                AddWorking(WorkingLogDiv.Delete, "원생 삭제", memberName, memberCode)
                ' Reloading clears the selection, which resets memberCode and memberName.
                MemberList()

            End If

        End If

    End Sub

    Private Sub btnClose_ButtonClick(sender As Object, e As EventArgs) Handles btnClose.ButtonClick

        Me.Close()

    End Sub

    Private Sub frmMemberInfo_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed

        Me.Dispose()

    End Sub

    Private Sub btnSearch_Click(sender As Object, e As EventArgs) Handles btnSearch.Click

        MemberList()

    End Sub

    ''' <summary>
    ''' Chooses the report by the active tab, so only that tab's selection fields are checked and
    ''' the other tab's selection is ignored.
    ''' </summary>
    Private Sub btnExampleReport_Click(sender As Object, e As EventArgs) Handles btnExampleReport.Click

        Select Case tcExampleList.SelectedTab.Name
            Case Is = tpCaldaTia.Name

                ' A zero index means no exam is selected on this tab, as set in
                ' lvCaldaTia_SelectedIndexChanged.
                If memberCode.Length = 0 Or caldaTiaIdx = 0 Then

                    MsgBox("출력 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
                    Exit Sub

                End If

                Dim vcReport As New CaldaTiaMemberReport(caldaTiaIdx, memberCode)
                vcReport.ShowPrintMarginsWarning = False
                Dim vcReportPrintTool As New DevExpress.XtraReports.UI.ReportPrintTool(vcReport)
                vcReportPrintTool.ShowPreview()

            Case Is = tpRegularExample.Name

                ' Same check as on the other tab, using RegularExampleIdx.
                If memberCode.Length = 0 Or RegularExampleIdx = 0 Then
                    MsgBox("출력 할 시험을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
                    Exit Sub
                End If

                ' The type comes from the label of the selected row, mapped in
                ' lvRegularExample_SelectedIndexChanged.
                Dim vcReport As New RegularExampleMemberReport(RegularExampleType, RegularExampleIdx, memberCode)
                vcReport.ShowPrintMarginsWarning = False
                Dim vcReportPrintTool As New DevExpress.XtraReports.UI.ReportPrintTool(vcReport)
                vcReportPrintTool.ShowPreview()

        End Select

    End Sub

    ''' <summary>
    ''' Changing a date range reloads only its own exam list, for the member held in memberCode.
    ''' </summary>
    Private Sub dtpRegDate_DateValueChanged() Handles dtpAlwaysRegDate.DateValueChanged

        MemberCaldaTia()

    End Sub


    Private Sub dtpRegularRegDate_DateValueChanged() Handles dtpRegularRegDate.DateValueChanged

        MemberRegularExample()

    End Sub

End Class
