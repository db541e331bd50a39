''' <summary>
''' Configuration window for four lists kept in the database: 상시시험 subjects, 정시시험 subjects, 정시시험 직렬
''' and student groups (원생그룹). A menu list view chooses which of four panels is visible, and each
''' choice reloads that panel's list view from a stored procedure. Every panel works the same way.
''' Add opens an editor dialog with no key. Modify, from the button or a double-click, opens the
''' same dialog with the selected row's integer key, and delete calls RemoveQuery; a dialog
''' returning OK or a delete returning True reloads the list. Each row keeps its database index in
''' Tag, which the list's SelectedIndexChanged handler copies into vcCurrentListItemKey for modify
''' and delete to read.
''' </summary>
Public Class frmConfig
    ''' <summary>
    ''' Tag letter (A to D) of the selected menu entry; assigned and switched on only in
    ''' lvConfig_SelectedIndexChanged.
    ''' </summary>
    Dim menuIndex As String = String.Empty

    Private Sub frmConfig_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            With lvConfig.Items
                .Clear()
                ' The tags A to D are the values lvConfig_SelectedIndexChanged switches on; the
                ' second argument is the image index, so both 정시시험 entries use image 1.
                .Add("상시시험_과목", 0).Tag = "A"
                .Add("정시시험_과목", 1).Tag = "B"
                .Add("정시시험_직렬", 1).Tag = "C"
                .Add("원생그룹", 2).Tag = "D"
            End With
        Catch ex As Exception
            WriteErrorReport("frmConfig:frmConfig_Load", ex)
        Finally
            ' Selecting the first entry raises lvConfig.SelectedIndexChanged, which shows the 상시시험
            ' 과목 panel and loads its list, so the form opens with data already shown; it sits in
            ' Finally so it also runs after an error is reported.
            lvConfig.Items(0).Selected = True
        End Try

    End Sub

#Region "상시시험 과목"
    Private Sub btnAlwaysSubjectAdd_Click(sender As Object, e As EventArgs) Handles btnAlwaysSubjectAdd.Click
        ' Opened without a key; the list is reloaded only on OK, and the form is disposed
        ' afterwards because closing a form shown with ShowDialog does not dispose it.
        Dim frm As New frmAlwaysSubject
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            UpdateList_CaldaTiaSubject()
        End If
        frm.Dispose()
    End Sub
    Private Sub btnAlwaysSubjectMod_Click(sender As Object, e As EventArgs) Handles btnAlwaysSubjectMod.Click
        CaldaTiaSubject_Modify()
    End Sub
    Private Sub lvAlwaysSubject_DoubleClick(sender As Object, e As EventArgs) Handles lvAlwaysSubject.DoubleClick
        CaldaTiaSubject_Modify()
    End Sub
    Private Sub CaldaTiaSubject_Modify()
        ' The key is empty when nothing is selected or right after a reload, since the
        ' SelectedIndexChanged handler resets it.
        If lvAlwaysSubject.vcCurrentListItemKey = "" Then
            MsgBox("수정 할 과목을 선택하여 주세요.", vbExclamation, "OMR프로")
            Exit Sub
        Else
            ' The key came from the row's Tag, filled from SubjectIdx, so CInt turns it back into
            ' the integer the dialog constructor takes; a Tag of 7 opens the dialog for SubjectIdx
            ' 7.
            Dim frm As New frmAlwaysSubject(CInt(lvAlwaysSubject.vcCurrentListItemKey))
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                UpdateList_CaldaTiaSubject()
            End If
            frm.Dispose()
        End If
    End Sub
    Private Sub btnAlwaysSubjectDel_Click(sender As Object, e As EventArgs) Handles btnAlwaysSubjectDel.Click
        ' RemoveQuery receives a word for the item kind, then the table and key column, then the
        ' selected key; the list is reloaded only when it returns True. The key is passed as it
        ' stands, even when empty.
        If RemoveQuery("과목을", "TB_CALDATIA_SUBJECT", "SubjectIdx", lvAlwaysSubject.vcCurrentListItemKey, False) = True Then
            UpdateList_CaldaTiaSubject()
        End If
    End Sub
#End Region
#Region "정시시험 과목"
    Private Sub btnRegularSubjectAdd_Click(sender As Object, e As EventArgs) Handles btnRegularSubjectAdd.Click
        Dim frm As New frmRegularSubject
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            UpdateList_RegularExampleSubject()
        End If
        frm.Dispose()
    End Sub
    Private Sub btnRegularSubjectMod_Click(sender As Object, e As EventArgs) Handles btnRegularSubjectMod.Click
        RegularExampleSubject_Modify()
    End Sub
    Private Sub lvRegularSubject_DoubleClick(sender As Object, e As EventArgs) Handles lvRegularSubject.DoubleClick
        RegularExampleSubject_Modify()
    End Sub
    Private Sub RegularExampleSubject_Modify()
        If lvRegularSubject.vcCurrentListItemKey = "" Then
            MsgBox("수정 할 과목을 선택하여 주세요.", vbExclamation, "OMR프로")
            Exit Sub
        Else
            ' Same flow as CaldaTiaSubject_Modify, with the key taken from SubjectIdx of the 정시시험
            ' subject rows.
            Dim frm As New frmRegularSubject(CInt(lvRegularSubject.vcCurrentListItemKey))
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                UpdateList_RegularExampleSubject()
            End If
            frm.Dispose()
        End If
    End Sub
    Private Sub btnRegularSubjectDel_Click(sender As Object, e As EventArgs) Handles btnRegularSubjectDel.Click
        If RemoveQuery("과목을", "TB_REGULAR_EXAMPLE_SUBJECT", "SubjectIdx", lvRegularSubject.vcCurrentListItemKey, False) = True Then
            UpdateList_RegularExampleSubject()
        End If
    End Sub
#End Region
#Region "정시시험 직렬"
    Private Sub btnRegularAdd_Click(sender As Object, e As EventArgs) Handles btnRegularAdd.Click
        Dim frm As New frmRegular
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            UpdateList_Regular()
        End If
        frm.Dispose()
    End Sub
    Private Sub btnRegularMod_Click(sender As Object, e As EventArgs) Handles btnRegularMod.Click
        Regular_Modify()
    End Sub
    Private Sub lvRegular_DoubleClick(sender As Object, e As EventArgs) Handles lvRegular.DoubleClick
        Regular_Modify()
    End Sub
    Private Sub Regular_Modify()
        If lvRegular.vcCurrentListItemKey = "" Then
            MsgBox("수정 할 직렬을 선택하여 주세요.", vbExclamation, "OMR프로")
            Exit Sub
        Else
            ' Here the key is RegularIdx, stored in the row's Tag by UpdateList_Regular.
            Dim frm As New frmRegular(CInt(lvRegular.vcCurrentListItemKey))
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                UpdateList_Regular()
            End If
            frm.Dispose()
        End If
    End Sub
    Private Sub btnRegularDel_Click(sender As Object, e As EventArgs) Handles btnRegularDel.Click
        ' Deletes from TB_REGULAR by RegularIdx, then reloads the 직렬 list.
        If RemoveQuery("직렬을", "TB_REGULAR", "RegularIdx", lvRegular.vcCurrentListItemKey, False) = True Then
            UpdateList_Regular()
        End If
    End Sub
#End Region

#Region "원생그룹"
    Private Sub btnMemberGroupAdd_Click(sender As Object, e As EventArgs) Handles btnMemberGroupAdd.Click
        Dim frm As New frmMemberGroup
        If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
            UpdateList_MemberGroup()
        End If
        frm.Dispose()
    End Sub
    Private Sub btnMemberGroupMod_Click(sender As Object, e As EventArgs) Handles btnMemberGroupMod.Click
        MemberGroup_Modify()
    End Sub
    Private Sub lvMemberGroupDoubleClick(sender As Object, e As EventArgs) Handles lvMemberGroup.DoubleClick
        MemberGroup_Modify()
    End Sub
    Private Sub MemberGroup_Modify()
        If lvMemberGroup.vcCurrentListItemKey = "" Then
            MsgBox("수정 할 그룹을 선택하여 주세요.", vbExclamation, "OMR프로")
            Exit Sub
        Else
            ' Here the key is GroupIdx, stored in the row's Tag by UpdateList_MemberGroup.
            Dim frm As New frmMemberGroup(CInt(lvMemberGroup.vcCurrentListItemKey))
            If frm.ShowDialog = Windows.Forms.DialogResult.OK Then
                UpdateList_MemberGroup()
            End If
            frm.Dispose()
        End If
    End Sub
    Private Sub btnMemberGroupDel_Click(sender As Object, e As EventArgs) Handles btnMemberGroupDel.Click
        If RemoveQuery("그룹을", "TB_MEMBER_GROUP", "GroupIdx", lvMemberGroup.vcCurrentListItemKey, False) = True Then
            UpdateList_MemberGroup()
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Reloads lvAlwaysSubject from SP_CALDATIA_SUBJECT_SELECT: each row becomes one item showing
    ''' SubjectName, with SubjectIdx in Tag. The other three UpdateList methods follow the same
    ''' steps.
    ''' </summary>
    Private Sub UpdateList_CaldaTiaSubject()
        Try
            MyBase.Cursor = Cursors.WaitCursor
            ' The connection, command and reader are shared objects, so the connection is opened
            ' here and closed again in Finally on every call, including after an error.
            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            ' The double dot is SQL Server's database..object form with the default schema, so
            ' AdminCode supplies the database name.
            MssqlCommand.CommandText = AdminCode & "..SP_CALDATIA_SUBJECT_SELECT"
            ' The shared command may still carry parameters from an earlier use; these select
            ' procedures are called with none.
            MssqlCommand.Parameters.Clear()
            SqlDataReader = MssqlCommand.ExecuteReader
            ' Suspends repainting while items are cleared and re-added; EndUpdate in Finally
            ' resumes it.
            lvAlwaysSubject.BeginUpdate()
            lvAlwaysSubject.Items.Clear()
            ' Called directly after Clear so vcCurrentListItemKey is reset to empty; otherwise
            ' modify or delete could still act on the key of a row that is no longer listed.
            lvAlwaysSubject_SelectedIndexChanged(lvAlwaysSubject, EventArgs.Empty)

            ' With no rows the list just stays empty and the key stays empty.
            If SqlDataReader.HasRows = True Then
                Do While SqlDataReader.Read = True
                    With lvAlwaysSubject.Items.Add(CType(SqlDataReader("SubjectName"), String), 0)
                        ' False lets a sub-item's own ForeColor be drawn; this list adds no
                        ' sub-items, so it only matches the other lists.
                        .UseItemStyleForSubItems = False
                        .Tag = SqlDataReader("SubjectIdx")
                    End With
                Loop
            End If
            SqlDataReader.Close()
        Catch ex As Exception
            ' The form caption is passed as the error source, so all four lists report under the
            ' same name.
            WriteErrorReport(MyBase.Text, ex)
        Finally
            MssqlConncetion.Close()
            lvAlwaysSubject.EndUpdate()
            MyBase.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub UpdateList_RegularExampleSubject()
        Try
            MyBase.Cursor = Cursors.WaitCursor
            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_REGULAR_EXAMPLE_SUBJECT_SELECT"
            MssqlCommand.Parameters.Clear()
            SqlDataReader = MssqlCommand.ExecuteReader
            lvRegularSubject.BeginUpdate()
            lvRegularSubject.Items.Clear()
            lvRegularSubject_SelectedIndexChanged(lvRegularSubject, EventArgs.Empty)

            If SqlDataReader.HasRows = True Then
                Do While SqlDataReader.Read = True
                    With lvRegularSubject.Items.Add(CType(SqlDataReader("SubjectName"), String), 0)
                        .UseItemStyleForSubItems = False
                        ' Second column shows SubjectCode.
                        .SubItems.Add(CType(SqlDataReader("SubjectCode"), String))
                        ' ExampleType picks the third column's label and colour: 0 and 1 show a
                        ' blue 경찰 label, 2 shows 공무원 in green. A row with ExampleType 2 therefore
                        ' reads 공무원 in green, and any other value adds no third column.
                        Select Case CType(SqlDataReader("ExampleType"), Integer)
                            Case 0
                                .SubItems.Add("경찰(일반공채)").ForeColor = Color.Blue
                            Case 1
                                .SubItems.Add("경찰(경행경채)").ForeColor = Color.Blue
                            Case 2
                                .SubItems.Add("공무원").ForeColor = Color.Green
                        End Select
                        .Tag = SqlDataReader("SubjectIdx")
                    End With
                Loop
            End If
            SqlDataReader.Close()
        Catch ex As Exception
            WriteErrorReport(MyBase.Text, ex)
        Finally
            MssqlConncetion.Close()
            lvRegularSubject.EndUpdate()
            MyBase.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub UpdateList_Regular()
        Try
            MyBase.Cursor = Cursors.WaitCursor
            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_REGULAR_SELECT"
            MssqlCommand.Parameters.Clear()
            SqlDataReader = MssqlCommand.ExecuteReader
            lvRegular.BeginUpdate()
            lvRegular.Items.Clear()
            lvRegular_SelectedIndexChanged(lvRegular, EventArgs.Empty)

            If SqlDataReader.HasRows = True Then
                Do While SqlDataReader.Read = True
                    With lvRegular.Items.Add(CType(SqlDataReader("RegularName"), String), 0)
                        .UseItemStyleForSubItems = False
                        ' Second column shows RegularCode; the third column uses the same
                        ' ExampleType mapping as the subject list.
                        .SubItems.Add(CType(SqlDataReader("RegularCode"), String))
                        Select Case CType(SqlDataReader("ExampleType"), Integer)
                            Case 0
                                .SubItems.Add("경찰(일반공채)").ForeColor = Color.Blue
                            Case 1
                                .SubItems.Add("경찰(경행경채)").ForeColor = Color.Blue
                            Case 2
                                .SubItems.Add("공무원").ForeColor = Color.Green
                        End Select
                        ' RegularIdx goes into Tag, which Regular_Modify and the delete button
                        ' read through vcCurrentListItemKey.
                        .Tag = SqlDataReader("RegularIdx")
                    End With
                Loop
            End If
            SqlDataReader.Close()
        Catch ex As Exception
            WriteErrorReport(MyBase.Text, ex)
        Finally
            MssqlConncetion.Close()
            lvRegular.EndUpdate()
            MyBase.Cursor = Cursors.Default
        End Try
    End Sub
    Private Sub UpdateList_MemberGroup()
        Try
            MyBase.Cursor = Cursors.WaitCursor
            MssqlConncetion.Open()
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_MEMBER_GROUP_SELECT"
            MssqlCommand.Parameters.Clear()
            SqlDataReader = MssqlCommand.ExecuteReader
            lvMemberGroup.BeginUpdate()
            lvMemberGroup.Items.Clear()
            lvMemberGroup_SelectedIndexChanged(lvMemberGroup, EventArgs.Empty)

            If SqlDataReader.HasRows = True Then
                Do While SqlDataReader.Read = True
                    ' Each group shows GroupName, with GroupIdx in Tag.
                    With lvMemberGroup.Items.Add(CType(SqlDataReader("GroupName"), String), 0)
                        .UseItemStyleForSubItems = False
                        .Tag = SqlDataReader("GroupIdx")
                    End With
                Loop
            End If
            SqlDataReader.Close()
        Catch ex As Exception
            WriteErrorReport(MyBase.Text, ex)
        Finally
            MssqlConncetion.Close()
            lvMemberGroup.EndUpdate()
            MyBase.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lvConfig_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvConfig.SelectedIndexChanged
        ' A ListView raises this event when the old item is deselected as well as when the new one
        ' is selected; the empty-selection call is ignored so the panels are not hidden in
        ' between.
        If lvConfig.SelectedItems.Count = 0 Then
            Exit Sub
        End If

        Try
            menuIndex = lvConfig.SelectedItems(0).Tag
            ' All panels are hidden first so only the matching one is left visible. Each switch
            ' reloads that list from the database instead of keeping earlier results.
            pnlAlwaysSubject.Visible = False
            pnlRegularSubject.Visible = False
            pnlRegular.Visible = False
            pnlMemberGroup.Visible = False

            Select Case menuIndex
                Case "A"
                    pnlAlwaysSubject.Visible = True
                    UpdateList_CaldaTiaSubject()
                Case "B"
                    pnlRegularSubject.Visible = True
                    UpdateList_RegularExampleSubject()
                Case "C"
                    pnlRegular.Visible = True
                    UpdateList_Regular()
                Case "D"
                    pnlMemberGroup.Visible = True
                    UpdateList_MemberGroup()
            End Select
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    Private Sub lvAlwaysSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvAlwaysSubject.SelectedIndexChanged
        ' An empty string marks no selection for the modify handlers; otherwise the selected
        ' item's Tag, its database index, becomes the current key.
        If lvAlwaysSubject.SelectedItems.Count = 0 Then
            lvAlwaysSubject.vcCurrentListItemKey = ""
        Else
            lvAlwaysSubject.vcCurrentListItemKey = lvAlwaysSubject.SelectedItems(0).Tag
        End If
    End Sub
    Private Sub lvRegularSubject_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvRegularSubject.SelectedIndexChanged
        ' Same rule for the 정시시험 subject list.
        If lvRegularSubject.SelectedItems.Count = 0 Then
            lvRegularSubject.vcCurrentListItemKey = ""
        Else
            lvRegularSubject.vcCurrentListItemKey = lvRegularSubject.SelectedItems(0).Tag
        End If
    End Sub
    Private Sub lvRegular_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvRegular.SelectedIndexChanged
        ' Same rule for the 직렬 list.
        If lvRegular.SelectedItems.Count = 0 Then
            lvRegular.vcCurrentListItemKey = ""
        Else
            lvRegular.vcCurrentListItemKey = lvRegular.SelectedItems(0).Tag
        End If
    End Sub
    Private Sub lvMemberGroup_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvMemberGroup.SelectedIndexChanged
        ' Same rule for the group list.
        If lvMemberGroup.SelectedItems.Count = 0 Then
            lvMemberGroup.vcCurrentListItemKey = ""
        Else
            lvMemberGroup.vcCurrentListItemKey = lvMemberGroup.SelectedItems(0).Tag
        End If
    End Sub
End Class
