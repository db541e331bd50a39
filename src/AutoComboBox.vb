Imports System.Windows.Forms
Imports NControlLibrary3

Module AutoComboBox

    ''' <summary>
    ''' 사유구분 셋팅
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetAutoComboMemberGroup(ByVal inComboBox As ComboBox)
        ' Joins PublicVars.AdminCode, "..", and the procedure name into a name that SQL Server
        ' reads as database..procedure under the default schema; no @ReasonDiv value is passed,
        ' and no top item is added.
        SetAutoCombo("", PublicVars.AdminCode + ".." + "SP_MEMBER_GROUP_SELECT", inComboBox, "")
    End Sub

    ''' <summary>
    ''' 상시시험과목
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetAutoComboAlwaysSubject(ByVal inComboBox As ComboBox)
        SetAutoCombo("", PublicVars.AdminCode + ".." + "SP_CALDATIA_SUBJECT_SELECT", inComboBox, "")
    End Sub

    ''' <summary>
    ''' 정기시험과목 (유형 01)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetAutoComboRegularSubject_Type01(ByVal TargetCombo As ComboBox, ByVal TopText As String)
        ' Same name building as above, but it goes through SetAutoCombo_RegularExample, so each
        ' item also takes a third column from the result set. The three Type sub procedures differ
        ' only in the procedure suffix.
        SetAutoCombo_RegularExample("", PublicVars.AdminCode + ".." + "SP_REGULAR_EXAMPLE_SUBJECT_COMBO_SELECT_01", TargetCombo, TopText)
    End Sub

    ''' <summary>
    ''' 정기시험과목 (유형 02)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetAutoComboRegularSubject_Type02(ByVal TargetCombo As ComboBox, ByVal TopText As String)
        SetAutoCombo_RegularExample("", PublicVars.AdminCode + ".." + "SP_REGULAR_EXAMPLE_SUBJECT_COMBO_SELECT_02", TargetCombo, TopText)
    End Sub

    ''' <summary>
    ''' 정기시험과목 (유형 03)
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub SetAutoComboRegularSubject_Type03(ByVal TargetCombo As ComboBox, ByVal TopText As String)
        SetAutoCombo_RegularExample("", PublicVars.AdminCode + ".." + "SP_REGULAR_EXAMPLE_SUBJECT_COMBO_SELECT_03", TargetCombo, TopText)
    End Sub

    ''' <summary>
    ''' 콤보박스데이터 입력
    ''' </summary>
    ''' <param name="inReasonDiv">코드</param>
    ''' <param name="inProc">저장프로시저</param>
    ''' <param name="inComboBox">콤보박스</param>
    ''' <param name="inTopText">상단 입력단어</param>
    ''' <remarks></remarks>
    Public Sub SetAutoCombo(ByVal inReasonDiv As String, ByVal inProc As String, ByVal inComboBox As ComboBox, ByVal inTopText As String)

        Dim dt As New DataTable
        ' Each call adds to the existing Items and never clears them, so calling it twice on the
        ' same combo lists the rows twice.
        Dim mDataAdapter As New SqlClient.SqlDataAdapter

        ' rowSize is the drop-down height in pixels: a 10 pixel base plus 16 per item added. For a
        ' top text plus 3 rows, that is 10 + 4*16 = 74.
        Dim rowSize As Integer = 10
        Dim rowHeight As Integer = 16

        Try
            '변수 셋팅.
            mDataAdapter = New SqlClient.SqlDataAdapter(inProc, ProgramDataBase.MssqlConncetion) : mDataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            ' @ReasonDiv is sent only for a non-empty code. Every caller in this module passes "",
            ' so the procedures run with no parameters.
            If (inReasonDiv.Length > 0) Then mDataAdapter.SelectCommand.Parameters.AddWithValue("@ReasonDiv", inReasonDiv)
            '
            mDataAdapter.Fill(dt)

            With inComboBox
                .BeginUpdate()
                '상단 입력단어.
                If (inTopText.Length > 0) Then
                    ' The top entry gets "0" in the same argument slot that data rows fill from
                    ' column 0, so SetComboIdx(combo, "0") selects it.
                    .Items.Add(New CodeItems(inTopText, "0"))
                    rowSize = rowSize + rowHeight
                End If
                '코드 자료.
                If (dt.Rows.Count > 0) Then
                    For Each dr As DataRow In dt.Rows
                        ' Column 1 is passed as the first argument and column 0 as the second, so
                        ' the result set must have at least two columns in that order.
                        .Items.Add(New CodeItems(CStr(dr.Item(1)), CStr(dr.Item(0))))
                        rowSize = rowSize + rowHeight
                    Next
                End If
            End With
        Catch ex As Exception
            ' The error is logged and swallowed, and the caller is not told. Any items added
            ' before the failure stay in the list.
            WriteErrorReport("SetAutoCombo", ex) 'Exception 에러 텍스트 파일로 만들기
        Finally
            ' Runs even after an exception, so the combo resumes redrawing.
            inComboBox.EndUpdate()
        End Try

        ' The cap is reached at 20 items: 10 + 20*16 = 330 is clipped to 320, while 19 items give
        ' 314.
        If (rowSize > 320) Then rowSize = 320
        inComboBox.DropDownHeight = rowSize
        ' Selects the first item, which is the top text entry when one was given.
        If (inComboBox.Items.Count > 0) Then inComboBox.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' 콤보박스데이터 입력(항목/정답 코드 값 포함)
    ''' </summary>
    ''' <param name="inReasonDiv">코드</param>
    ''' <param name="inProc">저장프로시저</param>
    ''' <param name="inComboBox">콤보박스</param>
    ''' <param name="inTopText">상단 입력단어</param>
    ''' <remarks></remarks>
    Public Sub SetAutoCombo_RegularExample(ByVal inReasonDiv As String, ByVal inProc As String, ByVal inComboBox As ComboBox, ByVal inTopText As String)

        Dim dt As New DataTable
        Dim mDataAdapter As New SqlClient.SqlDataAdapter

        Dim rowSize As Integer = 10
        Dim rowHeight As Integer = 16

        Try
            '변수 셋팅.
            mDataAdapter = New SqlClient.SqlDataAdapter(inProc, ProgramDataBase.MssqlConncetion) : mDataAdapter.SelectCommand.CommandType = CommandType.StoredProcedure
            If (inReasonDiv.Length > 0) Then mDataAdapter.SelectCommand.Parameters.AddWithValue("@ReasonDiv", inReasonDiv)
            '
            mDataAdapter.Fill(dt)

            With inComboBox
                .BeginUpdate()
                '상단 입력단어.
                If (inTopText.Length > 0) Then
                    .Items.Add(New CodeItems(inTopText, "0", "0"))
                    rowSize = rowSize + rowHeight
                End If
                '코드 자료.
                If (dt.Rows.Count > 0) Then
                    For Each dr As DataRow In dt.Rows
                        ' Same flow as SetAutoCombo, plus column 2 as a third argument, so the
                        ' result set needs at least three columns. The top entry gets "0" for both
                        ' code values.
                        .Items.Add(New CodeItems(CStr(dr.Item(1)), CStr(dr.Item(0)), CStr(dr.Item(2))))
                        rowSize = rowSize + rowHeight
                    Next
                End If
            End With
        Catch ex As Exception
            WriteErrorReport("SetAutoCombo_RegularExample", ex) 'Exception 에러 텍스트 파일로 만들기
        Finally
            inComboBox.EndUpdate()
        End Try

        If (rowSize > 320) Then rowSize = 320
        inComboBox.DropDownHeight = rowSize
        If (inComboBox.Items.Count > 0) Then inComboBox.SelectedIndex = 0
    End Sub


    ''' <summary>
    ''' 콤보박스 값매칭
    ''' </summary>
    ''' <param name="inComboBox">콤보박스</param>
    ''' <param name="inCode">코드</param>
    ''' <remarks></remarks>
    Public Sub SetComboIdx(ByVal inComboBox As ComboBox, ByVal inCode As String)
        Try
            Dim cd As CodeItems
            ' Clearing the selection first means that if no item's CodeData equals inCode, the
            ' combo ends with nothing selected.
            inComboBox.SelectedIndex = -1
            For cdx As Integer = 0 To inComboBox.Items.Count - 1
                ' DirectCast throws if any item is not a CodeItems. The Catch then falls back to
                ' the first item, if there is one.
                cd = DirectCast(inComboBox.Items(cdx), CodeItems)
                If cd.CodeData = inCode Then
                    inComboBox.SelectedIndex = cdx
                    ' Stops at the first match, so if codes repeat, the earliest item wins.
                    Exit Sub
                End If
            Next
        Catch ex As Exception
            If (inComboBox.Items.Count > 0) Then inComboBox.SelectedIndex = 0
        End Try
    End Sub

End Module
