' Registers a new exam sheet or edits an existing one that covers up to five subjects. All of the
' subjects' questions form one answer grid, which is saved through stored procedures. On load,
' each of the five subject combos gets a placeholder item. When an exam id was passed in,
' CaldaTiaInfoUpdate fills the controls and the grid from the database and sets isAnswer.
' SubjectCount copies the chosen subjects into the temp fields, which UpdateGridView,
' CaldaTiaInfoUpdate and btnOK_Click all read, so it must run before them. btnOK_Click saves the
' header, then inserts, replaces or leaves the answer rows depending on the mode.
Imports NControlLibrary3
Imports NControlLibrary3.DF
Imports NControlLibrary3.VistaControls
Imports OMR_PRO.ProgramMethod
Imports OMR_PRO.ProgramDataBase
Imports OMR_PRO.AutoComboBox
Imports System.Data.SqlClient

Public Class frmCaldaTiaRegister
    Private exampleIdx As Integer = 0
    ''' <summary>
    ''' Filled from the AnswerModTF column by CaldaTiaInfoUpdate. When True, the load handler locks
    ''' subject and answer editing, and btnOK_Click saves only the header.
    ''' </summary>
    Private isAnswer As Boolean = False

    ''' <summary>
    ''' Per-slot copy of the chosen subject's display text, left empty while the slot still shows
    ''' its placeholder. SubjectCount rewrites all five together.
    ''' </summary>
    Private tempSubjectName01 As String = String.Empty
    Private tempSubjectName02 As String = String.Empty
    Private tempSubjectName03 As String = String.Empty
    Private tempSubjectName04 As String = String.Empty
    Private tempSubjectName05 As String = String.Empty
    Private tempSubjectIdx01 As Integer = 0
    Private tempSubjectIdx02 As Integer = 0
    Private tempSubjectIdx03 As Integer = 0
    Private tempSubjectIdx04 As Integer = 0
    Private tempSubjectIdx05 As Integer = 0

    ''' <summary>
    ''' Leaves exampleIdx at 0, so the form opens in register mode.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Opens the form to edit the sheet with id inExampleIdx. A value of 0 or less behaves like the
    ''' parameterless constructor, because the load handler only tests for greater than 0.
    ''' </summary>
    Public Sub New(inExampleIdx As Integer)
        MyBase.New()

        '이 호출은 디자이너에 필요합니다.
        InitializeComponent()

        ' InitializeComponent()코드 아래에 초기화 코드를 추가하십시오.
        exampleIdx = inExampleIdx

    End Sub

    ''' <summary>
    ''' Each subject combo gets a placeholder item, and SubjectCount compares each combo's text
    ''' against these exact strings, so the two places must stay in step.
    ''' </summary>
    Private Sub frmCaldaTiaRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        cboSubject01.Items.Add(New NControlLibrary3.CodeItems("과목 선택01", "0"))
        SetAutoComboAlwaysSubject(cboSubject01)
        cboSubject02.Items.Add(New NControlLibrary3.CodeItems("과목 선택02", "0"))
        SetAutoComboAlwaysSubject(cboSubject02)
        cboSubject03.Items.Add(New NControlLibrary3.CodeItems("과목 선택03", "0"))
        SetAutoComboAlwaysSubject(cboSubject03)
        cboSubject04.Items.Add(New NControlLibrary3.CodeItems("과목 선택04", "0"))
        SetAutoComboAlwaysSubject(cboSubject04)
        cboSubject05.Items.Add(New NControlLibrary3.CodeItems("과목 선택05", "0"))
        SetAutoComboAlwaysSubject(cboSubject05)

        ' In edit mode, CaldaTiaInfoUpdate must run before the isAnswer test, because it is what
        ' sets isAnswer from the stored row.
        If exampleIdx > 0 Then
            Text = "상시시험 시험지 수정"

            CaldaTiaInfoUpdate()

            ' When answers are locked, every control that shapes the answer grid is disabled,
            ' including btnInsert, so the grid cannot be rebuilt. This also keeps the temp subject
            ' fields exactly as CaldaTiaInfoUpdate left them for btnOK_Click.
            If isAnswer = True Then
                pnlAnswerChange.Visible = True
                cboSubject01.Enabled = False
                cboSubject02.Enabled = False
                cboSubject03.Enabled = False
                cboSubject04.Enabled = False
                cboSubject05.Enabled = False
                nudQuestionCount01.Enabled = False
                nudQuestionCount02.Enabled = False
                nudQuestionCount03.Enabled = False
                nudQuestionCount04.Enabled = False
                nudQuestionCount05.Enabled = False
                dgvAnswer.Enabled = False
                btnInsert.Enabled = False
            End If

        End If

    End Sub

    ''' <summary>
    ''' Validates the title and the subject choice, then rebuilds the grid. In register mode btnOK
    ''' stays disabled until this succeeds once.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        If txtExampleTitle.Text.Trim.Length = 0 Then
            MsgBox("시험 명을 입력하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            txtExampleTitle.Focus()

        ElseIf SubjectCount() = 0 Then
            ' Reached when all five combos still show their placeholder text.
            MsgBox("과목을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            cboSubject01.Focus()

        Else
            ' Getting here means SubjectCount has just refreshed the temp fields in the ElseIf
            ' test, so UpdateGridView builds rows for exactly the subjects chosen now.
            btnOK.Enabled = True
            Call UpdateGridView()

        End If
    End Sub

    ''' <summary>
    ''' Saves the sheet in one of three modes. When editing with answers locked, it saves the header
    ''' only. When editing with answers open, it saves the header, then deletes and reinserts all
    ''' answers inside a transaction. When registering, it saves the header and then inserts the
    ''' answers.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Stays 0 unless the header procedure returns an id. Every answer row is written against
        ' this returned id rather than against exampleIdx.
        Dim ExampleIdxOut As Integer = 0
        If exampleIdx > 0 Then
            If isAnswer = True Then
                Try
                    Me.Cursor = Cursors.WaitCursor
                    ' The connection and command are not declared in this class. The Finally block
                    ' closes the connection on every exit from the Try, including Exit Sub.
                    MssqlConncetion.Open()
                    MssqlCommand.CommandType = CommandType.StoredProcedure
                    ' Joining the admin code and ".." names the procedure as database..procedure,
                    ' which SQL Server resolves with the default schema.
                    MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_CALDATIA_INSERT_UPDATE"

                    With MssqlCommand.Parameters
                        .Clear()
                        .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdx
                        .Add("@ExampleTitle", SqlDbType.VarChar).Value = txtExampleTitle.Text
                        ' In this branch the subject ids and counts come from CaldaTiaInfoUpdate's
                        ' SubjectCount call and from the locked controls, so they match what was
                        ' loaded.
                        .Add("@SubjectIdx01", SqlDbType.Int).Value = tempSubjectIdx01
                        .Add("@SubjectQuestion01", SqlDbType.Int).Value = nudQuestionCount01.Value
                        .Add("@SubjectIdx02", SqlDbType.Int).Value = tempSubjectIdx02
                        .Add("@SubjectQuestion02", SqlDbType.Int).Value = nudQuestionCount02.Value
                        .Add("@SubjectIdx03", SqlDbType.Int).Value = tempSubjectIdx03
                        .Add("@SubjectQuestion03", SqlDbType.Int).Value = nudQuestionCount03.Value
                        .Add("@SubjectIdx04", SqlDbType.Int).Value = tempSubjectIdx04
                        .Add("@SubjectQuestion04", SqlDbType.Int).Value = nudQuestionCount04.Value
                        .Add("@SubjectIdx05", SqlDbType.Int).Value = tempSubjectIdx05
                        .Add("@SubjectQuestion05", SqlDbType.Int).Value = nudQuestionCount05.Value
                        .Add("@RegDate", SqlDbType.SmallDateTime).Value = dtpRegDate.Value

                    End With
                    ' The first column of the first result row is taken as the saved sheet id. A
                    ' value of 0 or less is treated as a failed save.
                    ExampleIdxOut = CInt(MssqlCommand.ExecuteScalar())

                    If ExampleIdxOut > 0 Then
                        ShowMsg("시험지 수정이 완료되었습니다", 2)

                        AddWorking(WorkingLogDiv.Update, "상시시험 수정", txtExampleTitle.Text, CStr(ExampleIdxOut))
                        ' Setting DialogResult closes a modally shown form and reports success to
                        ' the caller.
                        Me.DialogResult = System.Windows.Forms.DialogResult.OK

                    Else
                        MsgBox("시험지 수정에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                        Exit Sub

                    End If

                Catch ex As Exception
                    ' Errors are only logged. DialogResult stays unset, so the form stays open.
                    WriteErrorReport(Me.Text, ex)

                Finally
                    MssqlConncetion.Close()

                    Me.Cursor = Cursors.Default

                End Try

            Else
                Try
                    Me.Cursor = Cursors.WaitCursor
                    MssqlConncetion.Open()
                    MssqlCommand.CommandType = CommandType.StoredProcedure
                    MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_CALDATIA_INSERT_UPDATE"

                    With MssqlCommand.Parameters
                        .Clear()
                        .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdx
                        .Add("@ExampleTitle", SqlDbType.VarChar).Value = txtExampleTitle.Text
                        .Add("@SubjectIdx01", SqlDbType.Int).Value = tempSubjectIdx01
                        .Add("@SubjectQuestion01", SqlDbType.Int).Value = nudQuestionCount01.Value
                        .Add("@SubjectIdx02", SqlDbType.Int).Value = tempSubjectIdx02
                        .Add("@SubjectQuestion02", SqlDbType.Int).Value = nudQuestionCount02.Value
                        .Add("@SubjectIdx03", SqlDbType.Int).Value = tempSubjectIdx03
                        .Add("@SubjectQuestion03", SqlDbType.Int).Value = nudQuestionCount03.Value
                        .Add("@SubjectIdx04", SqlDbType.Int).Value = tempSubjectIdx04
                        .Add("@SubjectQuestion04", SqlDbType.Int).Value = nudQuestionCount04.Value
                        .Add("@SubjectIdx05", SqlDbType.Int).Value = tempSubjectIdx05
                        .Add("@SubjectQuestion05", SqlDbType.Int).Value = nudQuestionCount05.Value
                        .Add("@RegDate", SqlDbType.SmallDateTime).Value = dtpRegDate.Value

                    End With
                    ExampleIdxOut = CInt(MssqlCommand.ExecuteScalar())

                    If ExampleIdxOut > 0 Then
                        ' The header update above has already run outside this transaction, so
                        ' only the answer delete and reinsert roll back together.
                        Dim answerTran As SqlTransaction = MssqlConncetion.BeginTransaction()
                        ' SqlCommand must carry the connection's pending transaction while it is
                        ' open. It is attached here and cleared again after commit or rollback.
                        MssqlCommand.Transaction = answerTran
                        Try
                            ' DELETE EXAMPLE ANSWER
                            MssqlCommand.CommandType = CommandType.StoredProcedure
                            MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_DELETE"

                            With MssqlCommand.Parameters
                                .Clear()
                                .Add("@ExampleIdx", SqlDbType.Int).Value = ExampleIdxOut

                            End With

                            ' Removes every stored answer for the sheet, so the insert loop below
                            ' writes the grid from scratch.
                            MssqlCommand.ExecuteNonQuery()

                        Catch ex02 As Exception
                            ' Rollback undoes the delete. Exit Sub still passes through the outer
                            ' Finally, which closes the connection and resets the cursor.
                            answerTran.Rollback()
                            MssqlCommand.Transaction = Nothing
                            MsgBox("시험지 정답 수정에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                            WriteErrorReport(Me.Text, ex02)
                            Exit Sub

                        End Try

                        Try
                            ' INSERT EXAMPLE ANSWER
                            MssqlCommand.CommandType = CommandType.StoredProcedure
                            MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_INSERT"

                            ' Runs from 0 to Count - 2, leaving out the grid's last row. For
                            ' example, with Count 6, rows 0 to 4 are saved.
                            For i As Integer = 0 To dgvAnswer.Rows.Count - 2
                                With MssqlCommand.Parameters
                                    .Clear()
                                    .Add("@ExampleIdx", SqlDbType.Int).Value = ExampleIdxOut
                                    ' The first two cells hold CodeItems built by UpdateGridView
                                    ' or CaldaTiaInfoUpdate, and their CodeData supplies @Question
                                    ' and @SubjectIdx. The answer and score cells hold plain
                                    ' values.
                                    .Add("@Question", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(0).Value).CodeData
                                    .Add("@SubjectIdx", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(1).Value).CodeData
                                    .Add("@Answer", SqlDbType.Int).Value = dgvAnswer.Rows(i).Cells(2).Value
                                    .Add("@Score", SqlDbType.Real).Value = CDbl(dgvAnswer.Rows(i).Cells(3).Value)

                                End With

                                MssqlCommand.ExecuteNonQuery()

                            Next

                            ' Commits only after every answer row has been inserted. Any failing
                            ' row rolls back the delete as well, which restores the previous
                            ' answers.
                            answerTran.Commit()
                            MssqlCommand.Transaction = Nothing

                            ShowMsg("시험지 수정이 완료되었습니다.", 2)

                            AddWorking(WorkingLogDiv.Update, "상시시험 수정", txtExampleTitle.Text, CStr(ExampleIdxOut))

                            Me.DialogResult = System.Windows.Forms.DialogResult.OK

                        Catch ex02 As Exception
                            ' Rolling back here discards both the delete and any rows already
                            ' inserted in this loop.
                            answerTran.Rollback()
                            MssqlCommand.Transaction = Nothing
                            MsgBox("시험지 정답 입력에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                            WriteErrorReport("frmCaldaTiaRegister:btnOK_Click_Modify02_02", ex02)
                            Exit Sub

                        End Try

                    Else
                        MsgBox("시험지 수정에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                        Exit Sub

                    End If

                Catch ex As Exception
                    WriteErrorReport(Me.Text, ex)

                Finally
                    MssqlConncetion.Close()

                    Me.Cursor = Cursors.Default

                End Try
            End If

        Else
            Try
                Me.Cursor = Cursors.WaitCursor
                MssqlConncetion.Open()
                MssqlCommand.CommandType = CommandType.StoredProcedure
                MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_CALDATIA_INSERT_UPDATE"

                With MssqlCommand.Parameters
                    .Clear()
                    ' exampleIdx is 0 on this path, so the same procedure gets no existing id, and
                    ' the id it returns identifies the new sheet.
                    .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdx
                    .Add("@ExampleTitle", SqlDbType.VarChar).Value = txtExampleTitle.Text
                    .Add("@SubjectIdx01", SqlDbType.Int).Value = tempSubjectIdx01
                    .Add("@SubjectQuestion01", SqlDbType.Int).Value = nudQuestionCount01.Value
                    .Add("@SubjectIdx02", SqlDbType.Int).Value = tempSubjectIdx02
                    .Add("@SubjectQuestion02", SqlDbType.Int).Value = nudQuestionCount02.Value
                    .Add("@SubjectIdx03", SqlDbType.Int).Value = tempSubjectIdx03
                    .Add("@SubjectQuestion03", SqlDbType.Int).Value = nudQuestionCount03.Value
                    .Add("@SubjectIdx04", SqlDbType.Int).Value = tempSubjectIdx04
                    .Add("@SubjectQuestion04", SqlDbType.Int).Value = nudQuestionCount04.Value
                    .Add("@SubjectIdx05", SqlDbType.Int).Value = tempSubjectIdx05
                    .Add("@SubjectQuestion05", SqlDbType.Int).Value = nudQuestionCount05.Value
                    .Add("@RegDate", SqlDbType.SmallDateTime).Value = dtpRegDate.Value

                End With
                ExampleIdxOut = CInt(MssqlCommand.ExecuteScalar())

                If ExampleIdxOut > 0 Then
                    ' No transaction wraps this path, so each answer row is written as soon as
                    ' ExecuteNonQuery runs.
                    Try
                        ' INSERT EXAMPLE ANSWER
                        MssqlCommand.CommandType = CommandType.StoredProcedure
                        MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_INSERT"

                        ' Uses the same row range as the edit path: rows 0 to Count - 2.
                        For i As Integer = 0 To dgvAnswer.Rows.Count - 2

                            With MssqlCommand.Parameters
                                .Clear()
                                .Add("@ExampleIdx", SqlDbType.Int).Value = ExampleIdxOut
                                .Add("@Question", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(0).Value).CodeData
                                .Add("@SubjectIdx", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(1).Value).CodeData
                                .Add("@Answer", SqlDbType.Int).Value = dgvAnswer.Rows(i).Cells(2).Value
                                .Add("@Score", SqlDbType.Real).Value = CDbl(dgvAnswer.Rows(i).Cells(3).Value)

                            End With

                            MssqlCommand.ExecuteNonQuery()

                        Next

                        ShowMsg("시험지 등록이 완료되었습니다", 2)

                        AddWorking(WorkingLogDiv.Insert, "상시시험 등록", txtExampleTitle.Text, CStr(ExampleIdxOut))

                        Me.DialogResult = System.Windows.Forms.DialogResult.OK

                    Catch ex02 As Exception
                        ' On any answer failure, the new id is passed to RemoveQuery together with
                        ' TB_CALDATIA and its ExampleIdx column. This is keyed on the sheet just
                        ' created, so the header is not left behind with partial answers.
                        RemoveQuery("", "TB_CALDATIA", "ExampleIdx", CStr(ExampleIdxOut), True)
                        MsgBox("시험지 정답 입력에 실패하였습니다", MsgBoxStyle.Exclamation, "OMR프로")
                        WriteErrorReport(Me.Text, ex02)
                        Exit Sub

                    End Try

                Else
                    MsgBox("시험지 등록에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                    Exit Sub

                End If

            Catch ex As Exception
                ' A failed header save is only logged, and the form stays open so it can be tried
                ' again.
                WriteErrorReport(Me.Text, ex)

            Finally
                MssqlConncetion.Close()

                Me.Cursor = Cursors.Default

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Loads the sheet being edited into the controls. The answer grid is rebuilt from the stored
    ''' answers, not from the question counts. Each subject's answers are fetched separately by exam
    ''' id and subject id, in slot order, so the rows come out in the same order UpdateGridView
    ''' would produce.
    ''' </summary>
    Private Sub CaldaTiaInfoUpdate()
        Try
            '  수정 값
            btnOK.Enabled = True
            Me.Cursor = Cursors.WaitCursor

            Try
                '' 시험지 객관식
                Dim sHead As String = PublicVars.AdminCode & ".." & "SP_CALDATIA_SELECT"
                Dim sParam(0) As SqlParameter

                sParam(0) = New SqlParameter("@ExampleIdx", exampleIdx)

                ' The result goes into the shared ProgramDataBase.DataTable, which each later
                ' query in this method overwrites.
                ProgramDataBase.DataTable = GetExecProcSelect(sHead, sParam)

                If ProgramDataBase.DataTable.Rows.Count > 0 Then
                    ' If several rows come back, the controls keep the values from the last one.
                    For Each Row As DataRow In ProgramDataBase.DataTable.Rows
                        txtExampleTitle.Text = CType(Row("ExampleTitle"), String)
                        ' Selecting each combo by its stored subject id is what lets SubjectCount,
                        ' further down, pick up the loaded subjects.
                        SetComboIdx(cboSubject01, CType(Row("SubjectIdx01"), String))
                        SetComboIdx(cboSubject02, CType(Row("SubjectIdx02"), String))
                        SetComboIdx(cboSubject03, CType(Row("SubjectIdx03"), String))
                        SetComboIdx(cboSubject04, CType(Row("SubjectIdx04"), String))
                        SetComboIdx(cboSubject05, CType(Row("SubjectIdx05"), String))
                        nudQuestionCount01.Value = CInt(Row("SubjectQuestion01"))
                        nudQuestionCount02.Value = CInt(Row("SubjectQuestion02"))
                        nudQuestionCount03.Value = CInt(Row("SubjectQuestion03"))
                        nudQuestionCount04.Value = CInt(Row("SubjectQuestion04"))
                        nudQuestionCount05.Value = CInt(Row("SubjectQuestion05"))

                        dtpRegDate.Value = CDate(Row("RegDate"))

                        isAnswer = CType(Row("AnswerModTF"), Boolean)
                    Next

                End If

            Catch ex As Exception
                ' A failure here is only logged. The answer loading below still runs with whatever
                ' controls were filled.
                WriteErrorReport(Me.Text, ex)

            End Try

            Try
                ' indexNo counts across all subjects, while each subject block restarts
                ' subjectIndex at 1. For example, 3 answers in slot 1 and 2 in slot 2 give indexNo
                ' 1 to 5, and subjectIndex 1, 2, 3 then 1, 2.
                Dim indexNo As Integer = 1
                ' The return value is ignored. The call only fills the temp fields from the combos
                ' set above, which decides which slots are queried below.
                SubjectCount()

                Dim sHead As String
                Dim sParam(1) As SqlParameter

                ''Subject과목 1번 select
                If tempSubjectName01.Length > 0 Then
                    Dim subjectIndex As Integer = 1

                    sHead = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_SELECT"

                    sParam = New SqlParameter(1) {}
                    sParam(0) = New SqlParameter("@ExampleIdx", exampleIdx)
                    ' Reads the id straight from the combo; SubjectCount has just read the same
                    ' combo into tempSubjectIdx01.
                    sParam(1) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject01)))

                    ProgramDataBase.DataTable = GetExecProcSelect(sHead, sParam)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each Row As DataRow In ProgramDataBase.DataTable.Rows

                            With dgvAnswer.Rows
                                ' Uses the same cell layout as UpdateGridView, but with the stored
                                ' answer and score in place of 0 and 5. The label pads
                                ' subjectIndex to two digits, so 7 shows as 07.
                                .Add(New Object() {New CodeItems(CStr(indexNo), CStr(subjectIndex)), New CodeItems(CStr(Row("SubjectName")) & " " & CStr(subjectIndex).PadLeft(2, "0"c), CStr(Row("SubjectIdx"))), CInt(Row("Answer")), CDbl(Row("Score"))})
                            End With

                            subjectIndex += 1
                            indexNo += 1

                        Next

                    End If

                End If

                ''Subject과목 2번 select
                If tempSubjectName02.Length > 0 Then
                    ' Same steps as slot 1, with indexNo continuing from where slot 1 stopped.
                    Dim subjectIndex As Integer = 1

                    sHead = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_SELECT"

                    sParam = New SqlParameter(1) {}
                    sParam(0) = New SqlParameter("@ExampleIdx", exampleIdx)
                    sParam(1) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject02)))

                    ProgramDataBase.DataTable = GetExecProcSelect(sHead, sParam)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each Row As DataRow In ProgramDataBase.DataTable.Rows
                            With dgvAnswer.Rows
                                .Add(New Object() {New CodeItems(CStr(indexNo), CStr(subjectIndex)), New CodeItems(CStr(Row("SubjectName")) & " " & CStr(subjectIndex).PadLeft(2, "0"c), CStr(Row("SubjectIdx"))), CInt(Row("Answer")), CDbl(Row("Score"))})

                            End With

                            subjectIndex += 1
                            indexNo += 1

                        Next

                    End If

                End If

                ''Subject과목 3번 select
                If tempSubjectName03.Length > 0 Then
                    ' Same steps for slot 3, still continuing indexNo.
                    Dim subjectIndex As Integer = 1

                    sHead = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_SELECT"

                    sParam = New SqlParameter(1) {}
                    sParam(0) = New SqlParameter("@ExampleIdx", exampleIdx)
                    sParam(1) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject03)))

                    ProgramDataBase.DataTable = GetExecProcSelect(sHead, sParam)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each Row As DataRow In ProgramDataBase.DataTable.Rows
                            With dgvAnswer.Rows
                                .Add(New Object() {New CodeItems(CStr(indexNo), CStr(subjectIndex)), New CodeItems(CStr(Row("SubjectName")) & " " & CStr(subjectIndex).PadLeft(2, "0"c), CStr(Row("SubjectIdx"))), CInt(Row("Answer")), CDbl(Row("Score"))})

                            End With

                            subjectIndex += 1
                            indexNo += 1
                        Next

                    End If

                End If

                ''Subject과목 4번 select
                If tempSubjectName04.Length > 0 Then
                    ' Same steps for slot 4.
                    Dim subjectIndex As Integer = 1

                    sHead = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_SELECT"

                    sParam = New SqlParameter(1) {}
                    sParam(0) = New SqlParameter("@ExampleIdx", exampleIdx)
                    sParam(1) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject04)))

                    ProgramDataBase.DataTable = GetExecProcSelect(sHead, sParam)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each Row As DataRow In ProgramDataBase.DataTable.Rows
                            With dgvAnswer.Rows
                                .Add(New Object() {New CodeItems(CStr(indexNo), CStr(subjectIndex)), New CodeItems(CStr(Row("SubjectName")) & " " & CStr(subjectIndex).PadLeft(2, "0"c), CStr(Row("SubjectIdx"))), CInt(Row("Answer")), CDbl(Row("Score"))})

                            End With

                            subjectIndex += 1
                            indexNo += 1

                        Next

                    End If

                End If

                ''Subject과목 5번 select
                If tempSubjectName05.Length > 0 Then
                    ' Same steps for slot 5, which completes the running numbers.
                    Dim subjectIndex As Integer = 1

                    sHead = PublicVars.AdminCode & ".." & "SP_CALDATIA_ANSWER_SELECT"

                    sParam = New SqlParameter(1) {}
                    sParam(0) = New SqlParameter("@ExampleIdx", exampleIdx)
                    sParam(1) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject05)))

                    ProgramDataBase.DataTable = GetExecProcSelect(sHead, sParam)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each Row As DataRow In ProgramDataBase.DataTable.Rows
                            With dgvAnswer.Rows
                                .Add(New Object() {New CodeItems(CStr(indexNo), CStr(subjectIndex)), New CodeItems(CStr(Row("SubjectName")) & " " & CStr(subjectIndex).PadLeft(2, "0"c), CStr(Row("SubjectIdx"))), CInt(Row("Answer")), CDbl(Row("Score"))})

                            End With

                            subjectIndex += 1
                            indexNo += 1

                        Next

                    End If

                End If

            Catch ex As Exception
                ' Errors while loading answers are only logged, and any rows already added stay in
                ' the grid.
                WriteErrorReport(Me.Text, ex)

            End Try

        Finally
            ' Restores the cursor even when either load block fails.
            Me.Cursor = Cursors.Default

        End Try
    End Sub

    ''' <summary>
    ''' Counts the subject slots that are not left on their placeholder, and as a side effect
    ''' rebuilds all ten temp fields from the combos. Every field is reset first, so a slot that was
    ''' cleared since the last call does not keep an old name or id. Example: with subjects chosen
    ''' only in slots 2 and 4, it returns 2 and sets the names and ids for slots 2 and 4, leaving
    ''' the other six at empty and 0.
    ''' </summary>
    Private Function SubjectCount() As Integer
        Dim count As Integer = 0
        tempSubjectName01 = String.Empty
        tempSubjectName02 = String.Empty
        tempSubjectName03 = String.Empty
        tempSubjectName04 = String.Empty
        tempSubjectName05 = String.Empty
        tempSubjectIdx01 = 0
        tempSubjectIdx02 = 0
        tempSubjectIdx03 = 0
        tempSubjectIdx04 = 0
        tempSubjectIdx05 = 0

        ' The test compares the combo's text, so it must match the placeholder added in the load
        ' handler exactly.
        If cboSubject01.Text <> "과목 선택01" Then
            tempSubjectName01 = cboSubject01.Text
            ' CInt requires the combo's current code to be numeric text.
            tempSubjectIdx01 = CInt(fnCodeCurrentCode(cboSubject01))
            count += 1

        End If

        If cboSubject02.Text <> "과목 선택02" Then
            tempSubjectName02 = cboSubject02.Text
            tempSubjectIdx02 = CInt(fnCodeCurrentCode(cboSubject02))
            count += 1

        End If

        If cboSubject03.Text <> "과목 선택03" Then
            tempSubjectName03 = cboSubject03.Text
            tempSubjectIdx03 = CInt(fnCodeCurrentCode(cboSubject03))
            count += 1

        End If

        If cboSubject04.Text <> "과목 선택04" Then
            tempSubjectName04 = cboSubject04.Text
            tempSubjectIdx04 = CInt(fnCodeCurrentCode(cboSubject04))
            count += 1

        End If

        If cboSubject05.Text <> "과목 선택05" Then
            tempSubjectName05 = cboSubject05.Text
            tempSubjectIdx05 = CInt(fnCodeCurrentCode(cboSubject05))
            count += 1

        End If

        Return count
    End Function

    ''' <summary>
    ''' Clears the grid, then writes one row per question for each used slot, in slot order. It uses
    ''' the counts in the numeric boxes and the temp fields set by SubjectCount. Example: slot 1
    ''' named A with 3 questions and slot 3 named C with 2 questions give rows A 01, A 02, A 03, C
    ''' 01, C 02, with running numbers 1 to 5.
    ''' </summary>
    Private Sub UpdateGridView()
        Try
            '' IndexNo
            Dim indexNo As Integer = 1

            ' Clearing throws away any answers already typed, so pressing btnInsert again resets
            ' every answer and score.
            dgvAnswer.Rows.Clear()

            ' A slot that has a subject but a count of 0 adds no rows, because For 1 To 0 does not
            ' run.
            If tempSubjectName01.Length > 0 Then
                For i As Integer = 1 To CInt(nudQuestionCount01.Value)
                    With dgvAnswer.Rows
                        ' New rows start with answer 0 and score 5. The first cell pairs the
                        ' running number with the per-subject number, and the second pairs the
                        ' label with the subject id. btnOK_Click reads both back through CodeData.
                        .Add(New Object() {New CodeItems(CStr(indexNo), CStr(i)), New CodeItems(tempSubjectName01 & " " & CStr(i).PadLeft(2, "0"c), CStr(tempSubjectIdx01)), 0, 5})
                    End With

                    indexNo += 1
                Next

            End If

            ' indexNo keeps counting on from the previous slot.
            If tempSubjectName02.Length > 0 Then
                For i As Integer = 1 To CInt(nudQuestionCount02.Value)
                    With dgvAnswer.Rows
                        .Add(New Object() {New CodeItems(CStr(indexNo), CStr(i)), New CodeItems(tempSubjectName02 & " " & CStr(i).PadLeft(2, "0"c), CStr(tempSubjectIdx02)), 0, 5})
                    End With

                    indexNo += 1
                Next

            End If

            If tempSubjectName03.Length > 0 Then
                For i As Integer = 1 To CInt(nudQuestionCount03.Value)
                    With dgvAnswer.Rows
                        .Add(New Object() {New CodeItems(CStr(indexNo), CStr(i)), New CodeItems(tempSubjectName03 & " " & CStr(i).PadLeft(2, "0"c), CStr(tempSubjectIdx03)), 0, 5})
                    End With

                    indexNo += 1
                Next

            End If

            If tempSubjectName04.Length > 0 Then
                For i As Integer = 1 To CInt(nudQuestionCount04.Value)
                    With dgvAnswer.Rows
                        .Add(New Object() {New CodeItems(CStr(indexNo), CStr(i)), New CodeItems(tempSubjectName04 & " " & CStr(i).PadLeft(2, "0"c), CStr(tempSubjectIdx04)), 0, 5})
                    End With

                    indexNo += 1
                Next

            End If

            If tempSubjectName05.Length > 0 Then
                For i As Integer = 1 To CInt(nudQuestionCount05.Value)
                    With dgvAnswer.Rows
                        .Add(New Object() {New CodeItems(CStr(indexNo), CStr(i)), New CodeItems(tempSubjectName05 & " " & CStr(i).PadLeft(2, "0"c), CStr(tempSubjectIdx05)), 0, 5})
                    End With

                    indexNo += 1
                Next

            End If

        Catch ex As Exception
            ' Errors are logged, and the grid keeps whatever rows were added before the failure.
            WriteErrorReport(Me.Text, ex)

        End Try
    End Sub
End Class
