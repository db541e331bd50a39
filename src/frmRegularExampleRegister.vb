Imports System.Data.SqlClient
Imports NControlLibrary3
Imports NControlLibrary3.DF

''' <summary>
''' Dialog that registers a new regular exam sheet or edits an existing one. It has twenty subject
''' slots and an answer grid with one row per question.
''' </summary>
Public Class frmRegularExampleRegister

    Private exampleIdx As Integer = 0
    ''' <summary>
    ''' 0, 1 and 2 match rdoType1, rdoType2 and rdoType3. btnOK derives it again from the radios
    ''' before saving.
    ''' </summary>
    Private exampleType As Integer = 0
    ''' <summary>
    ''' Loaded from AnswerModTF. When true, it locks the subjects and answers and makes btnOK skip
    ''' the answer rewrite.
    ''' </summary>
    Private isAnswer As Boolean = False

    ''' <summary>
    ''' Slot NN in each of the three groups below mirrors cboSubjectNN. SubjectCount fills the slots
    ''' and TempValueReset empties them. An empty name marks an unused slot and skips it in the
    ''' grid.
    ''' </summary>
    Private tempSubjectName01 As String = String.Empty
    Private tempSubjectName02 As String = String.Empty
    Private tempSubjectName03 As String = String.Empty
    Private tempSubjectName04 As String = String.Empty
    Private tempSubjectName05 As String = String.Empty
    Private tempSubjectName06 As String = String.Empty
    Private tempSubjectName07 As String = String.Empty
    Private tempSubjectName08 As String = String.Empty
    Private tempSubjectName09 As String = String.Empty
    Private tempSubjectName10 As String = String.Empty
    Private tempSubjectName11 As String = String.Empty
    Private tempSubjectName12 As String = String.Empty
    Private tempSubjectName13 As String = String.Empty
    Private tempSubjectName14 As String = String.Empty
    Private tempSubjectName15 As String = String.Empty
    Private tempSubjectName16 As String = String.Empty
    Private tempSubjectName17 As String = String.Empty
    Private tempSubjectName18 As String = String.Empty
    Private tempSubjectName19 As String = String.Empty
    Private tempSubjectName20 As String = String.Empty

    Private tempSubjectIdx01 As Integer = 0
    Private tempSubjectIdx02 As Integer = 0
    Private tempSubjectIdx03 As Integer = 0
    Private tempSubjectIdx04 As Integer = 0
    Private tempSubjectIdx05 As Integer = 0
    Private tempSubjectIdx06 As Integer = 0
    Private tempSubjectIdx07 As Integer = 0
    Private tempSubjectIdx08 As Integer = 0
    Private tempSubjectIdx09 As Integer = 0
    Private tempSubjectIdx10 As Integer = 0
    Private tempSubjectIdx11 As Integer = 0
    Private tempSubjectIdx12 As Integer = 0
    Private tempSubjectIdx13 As Integer = 0
    Private tempSubjectIdx14 As Integer = 0
    Private tempSubjectIdx15 As Integer = 0
    Private tempSubjectIdx16 As Integer = 0
    Private tempSubjectIdx17 As Integer = 0
    Private tempSubjectIdx18 As Integer = 0
    Private tempSubjectIdx19 As Integer = 0
    Private tempSubjectIdx20 As Integer = 0

    Private tempSubjectCode01 As String = String.Empty
    Private tempSubjectCode02 As String = String.Empty
    Private tempSubjectCode03 As String = String.Empty
    Private tempSubjectCode04 As String = String.Empty
    Private tempSubjectCode05 As String = String.Empty
    Private tempSubjectCode06 As String = String.Empty
    Private tempSubjectCode07 As String = String.Empty
    Private tempSubjectCode08 As String = String.Empty
    Private tempSubjectCode09 As String = String.Empty
    Private tempSubjectCode10 As String = String.Empty
    Private tempSubjectCode11 As String = String.Empty
    Private tempSubjectCode12 As String = String.Empty
    Private tempSubjectCode13 As String = String.Empty
    Private tempSubjectCode14 As String = String.Empty
    Private tempSubjectCode15 As String = String.Empty
    Private tempSubjectCode16 As String = String.Empty
    Private tempSubjectCode17 As String = String.Empty
    Private tempSubjectCode18 As String = String.Empty
    Private tempSubjectCode19 As String = String.Empty
    Private tempSubjectCode20 As String = String.Empty

    ''' <summary>
    ''' With this constructor exampleIdx stays 0, so Load changes nothing and the dialog starts as
    ''' an empty register form with the designer's caption.
    ''' </summary>
    Public Sub New()

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    ''' <summary>
    ''' Opens the dialog in edit mode for the given sheet. Load reads the sheet because exampleIdx
    ''' is above 0.
    ''' </summary>
    Public Sub New(inExampleIdx As Integer)

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        exampleIdx = inExampleIdx

    End Sub

    ''' <summary>
    ''' Load is the only caller of RegularExampleInfoUpdate, so the stored sheet is read once per
    ''' dialog. After that, every edit works on the controls, the grid and the temp fields until
    ''' btnOK saves them.
    ''' </summary>
    Private Sub frmRegularExampleRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An exampleIdx above 0 means an existing sheet. 0 leaves the dialog in register mode,
        ' with OK disabled until btnInsert builds the grid.
        If exampleIdx > 0 Then
            ' The caption is set before the read, so any WriteErrorReport call inside
            ' RegularExampleInfoUpdate, which passes Me.Text, already reports under the edit-mode
            ' caption.
            Text = "정시시험 시험지 수정"

            ' The lock test below reads isAnswer only after this call returns. If the sheet query
            ' fails before AnswerModTF is read, isAnswer keeps its starting False and the whole
            ' form stays editable.
            RegularExampleInfoUpdate()

            ' Once answers are checked, the type, the subjects, the grid and btnInsert are locked.
            ' The title and date stay editable, and btnOK then saves only the sheet fields.
            If isAnswer Then
                ' Only this branch touches pnlAnswerChange, and nothing else in the class changes
                ' its visibility afterwards.
                pnlAnswerChange.Visible = True
                ' With the radios disabled, the user cannot raise CheckedChanged, so the type
                ' lists and the subjects the load selected cannot be cleared from the form.
                rdoType1.Enabled = False
                rdoType2.Enabled = False
                rdoType3.Enabled = False

                ' The disabled combos still show their loaded subjects. btnOK reads the temp
                ' fields, not the combos, so in this mode these controls only display the locked
                ' choice.
                cboSubject01.Enabled = False
                cboSubject02.Enabled = False
                cboSubject03.Enabled = False
                cboSubject04.Enabled = False
                cboSubject05.Enabled = False
                cboSubject06.Enabled = False
                cboSubject07.Enabled = False
                cboSubject08.Enabled = False
                cboSubject09.Enabled = False
                cboSubject10.Enabled = False
                cboSubject11.Enabled = False
                cboSubject12.Enabled = False
                cboSubject13.Enabled = False
                cboSubject14.Enabled = False
                cboSubject15.Enabled = False
                cboSubject16.Enabled = False
                cboSubject17.Enabled = False
                cboSubject18.Enabled = False
                cboSubject19.Enabled = False
                cboSubject20.Enabled = False

                ' Disabling the grid blocks cell editing, and the locked branch of btnOK never
                ' reads the grid in any case.
                dgvAnswer.Enabled = False
                ' With btnInsert disabled, nothing on the form can call SubjectCount again. The
                ' temp fields therefore keep the values the load captured, and btnOK sends exactly
                ' those subject idx values with the sheet.
                Me.btnInsert.Enabled = False


            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the sheet row, selects its type and subjects, then fills the grid with the stored
    ''' answers subject by subject. The sheet read and the answer read each catch their own
    ''' exceptions.
    ''' </summary>
    Private Sub RegularExampleInfoUpdate()

        ' Both inner blocks catch every Exception, so this outer Catch only sees failures from the
        ' lines outside them or from a WriteErrorReport call made inside one of their Catch
        ' blocks.
        Try
            ' Enabling OK here lets an existing sheet be saved without pressing btnInsert, because
            ' its grid is filled from the database below.
            Me.btnOK.Enabled = True
            ' The wait cursor spans the sheet read and every per-slot answer read, and the Finally
            ' at the end restores it.
            Cursor = Cursors.WaitCursor

            Try
                ' The name is built from AdminCode, two dots and then the procedure. In SQL Server
                ' this means database..object with the default schema, so PublicVars.AdminCode
                ' chooses the database at run time.
                Dim strProc As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_SELECT"

                ' In VB the number in New SqlParameter(0) {} is the last index, so this array has
                ' exactly one element. The answer reads below use (2) for three parameters.
                Dim params() As SqlParameter = New SqlParameter(0) {}
                params(0) = New SqlParameter("@ExampleIdx", exampleIdx)

                ' ProgramDataBase.DataTable is a shared holder, and each query below overwrites
                ' it, so its rows are read before the next call.
                ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(strProc, params)

                ' When no row comes back, the controls keep their starting state and isAnswer
                ' stays False. The answer block below still runs, and SubjectCount then sees
                ' whatever text the combos show. If every slot shows its placeholder, no answer
                ' query is made at all.
                If ProgramDataBase.DataTable.Rows.Count > 0 Then
                    ' If several rows come back, each one overwrites the controls and the last one
                    ' stays.
                    For Each row As DataRow In ProgramDataBase.DataTable.Rows
                        ' row.Item returns Object and the field is Integer, so VB converts the
                        ' value implicitly. A DBNull in ExampleType throws InvalidCastException,
                        ' and the Catch below skips the rest of the sheet read.
                        exampleType = row.Item("ExampleType")
                        ' Checking a radio raises CheckedChanged, which clears and refills every
                        ' subject combo for that type. So this must run before the SetComboIdx
                        ' calls below, or their selections would be wiped. Type 0 leaves rdoType1
                        ' checked, raises nothing, and keeps the lists filled at start-up. A value
                        ' other than 0, 1 or 2 leaves the radios as they are.
                        Select Case exampleType
                            Case 0
                                rdoType1.Checked = True
                            Case 1
                                rdoType2.Checked = True
                            Case 2
                                rdoType3.Checked = True
                        End Select
                        ' A DBNull title would throw at this assignment. That happens after the
                        ' type and the lists are set but before any subject is selected, so every
                        ' slot would then keep its placeholder.
                        txtExampleTitle.Text = row.Item("ExampleTitle")

                        ' Slots are set in order 01 to 20 from the stored SubjectIdx columns.
                        ' SubjectCount later decides from the combo text alone whether each slot
                        ' is chosen, so whatever text SetComboIdx leaves in a slot decides whether
                        ' its answers are loaded.
                        AutoComboBox.SetComboIdx(cboSubject01, row.Item("SubjectIdx01"))
                        AutoComboBox.SetComboIdx(cboSubject02, row.Item("SubjectIdx02"))
                        AutoComboBox.SetComboIdx(cboSubject03, row.Item("SubjectIdx03"))
                        AutoComboBox.SetComboIdx(cboSubject04, row.Item("SubjectIdx04"))
                        AutoComboBox.SetComboIdx(cboSubject05, row.Item("SubjectIdx05"))
                        AutoComboBox.SetComboIdx(cboSubject06, row.Item("SubjectIdx06"))
                        AutoComboBox.SetComboIdx(cboSubject07, row.Item("SubjectIdx07"))
                        AutoComboBox.SetComboIdx(cboSubject08, row.Item("SubjectIdx08"))
                        AutoComboBox.SetComboIdx(cboSubject09, row.Item("SubjectIdx09"))
                        AutoComboBox.SetComboIdx(cboSubject10, row.Item("SubjectIdx10"))
                        AutoComboBox.SetComboIdx(cboSubject11, row.Item("SubjectIdx11"))
                        AutoComboBox.SetComboIdx(cboSubject12, row.Item("SubjectIdx12"))
                        AutoComboBox.SetComboIdx(cboSubject13, row.Item("SubjectIdx13"))
                        AutoComboBox.SetComboIdx(cboSubject14, row.Item("SubjectIdx14"))
                        AutoComboBox.SetComboIdx(cboSubject15, row.Item("SubjectIdx15"))
                        AutoComboBox.SetComboIdx(cboSubject16, row.Item("SubjectIdx16"))
                        AutoComboBox.SetComboIdx(cboSubject17, row.Item("SubjectIdx17"))
                        AutoComboBox.SetComboIdx(cboSubject18, row.Item("SubjectIdx18"))
                        AutoComboBox.SetComboIdx(cboSubject19, row.Item("SubjectIdx19"))
                        AutoComboBox.SetComboIdx(cboSubject20, row.Item("SubjectIdx20"))

                        ' A stored date outside the picker's MinDate to MaxDate range makes this
                        ' assignment throw ArgumentOutOfRangeException. That also stops
                        ' AnswerModTF from being read, so isAnswer stays False.
                        dtpRegDate.Value = row.Item("RegDate")
                        ' AnswerModTF decides whether Load locks the subject choice and whether
                        ' btnOK rewrites the answers.
                        isAnswer = row.Item("AnswerModTF")

                    Next
                End If
            Catch ex As Exception
                ' A failure while reading the sheet is only logged. The answer load below still
                ' runs with whatever fields were set.
                WriteErrorReport(Me.Text, ex)
            End Try

            Try
                ' recordNo runs on across all subjects, while each subject's subjectNo restarts at
                ' 1. If subject 01 returns 20 rows, subject 02 starts at recordNo 21 with
                ' subjectNo 1.
                Dim recordNo As Integer = 1
                ' SubjectCount copies the selections just made by SetComboIdx into the temp
                ' fields. Both the checks below and a later btnOK read these fields.
                SubjectCount()

                ' Subjects load in slot order, so the grid keeps the layout UpdateGridView would
                ' build. The rows come from the database, so a subject holds as many rows as the
                ' procedure returns, not always 20.
                If tempSubjectName01.Length > 0 Then
                    ' subjectNo is declared inside each slot's If block, so it starts at 1 for
                    ' every subject. recordNo is declared once above and keeps counting across all
                    ' blocks.
                    Dim subjectNo As Integer = 1
                    ' The same procedure is called once per chosen slot, each time with that
                    ' slot's subject. Twenty chosen slots mean twenty separate queries, each
                    ' replacing the shared DataTable.
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    ' @ExampleType uses the field as read from the sheet row, not the radios. A
                    ' stored type that matched no radio is therefore still passed exactly as
                    ' stored.
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    ' The subject idx is read back from the combo, so it depends on SetComboIdx
                    ' having selected an item for that slot.
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject01)))

                    ' This call replaces the sheet row in the shared DataTable. The sheet fields
                    ' were already copied into controls, so nothing from that row is needed after
                    ' this point.
                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    ' A slot whose query returns no rows adds nothing and leaves recordNo where it
                    ' was, so the next slot continues the numbering without a gap.
                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            ' btnOK reads CodeData from the CodeItems in cells 0 and 1 and the
                            ' plain values of cells 2 to 4, so this column order must match
                            ' UpdateGridView. The name gets a two-digit question suffix, so
                            ' question 7 shows as the subject name followed by "07".
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            ' Both counters move once per row. After slot 01 returns 20 rows,
                            ' subjectNo is 21 but goes out of scope, and recordNo is 21 for the
                            ' first row of the next chosen slot.
                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' Slot 02 is read only when SubjectCount captured a name for it. If slot 02 shows
                ' its placeholder and slot 03 is chosen, this block is skipped and slot 03's first
                ' row takes the next recordNo.
                If tempSubjectName02.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    ' Any exception in a slot, whether from the query or from converting a result
                    ' column, jumps to the Catch at the end of this block. The later slots are
                    ' then not loaded, and the grid keeps only the rows added before the failure.
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject02)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' Worked case for slot 03: with slots 01 and 02 each returning 20 rows, its first
                ' row has recordNo 41 and the label suffix 01.
                If tempSubjectName03.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject03)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' The label uses the SubjectName column from the answer query, not
                ' tempSubjectName04, so it can differ from the text shown in the combo.
                If tempSubjectName04.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject04)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            ' Answer goes in as Integer and Score as Double here, while
                            ' UpdateGridView adds the Integer literals 0 and 5. btnOK passes the
                            ' answer cell unconverted and converts the score with CDbl, so both
                            ' kinds of cell are accepted there.
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' If every earlier slot is chosen and returns 20 rows, slot 05 starts at recordNo
                ' 81, because rows 1 to 80 belong to slots 01 to 04.
                If tempSubjectName05.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    ' Each block must read its own combo here. A copied block left pointing at
                    ' another slot's combo would query that subject twice and label both blocks
                    ' with the same returned name.
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject05)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' If slot 06's query returns no rows, the slot still counts in SubjectCount and
                ' btnOK still sends its idx with the sheet. The grid, however, has no rows for it,
                ' so a later save writes no answers for that subject.
                If tempSubjectName06.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject06)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' The last cell comes from the SubjectCode column through CStr, so a DBNull code
                ' throws and stops the load at this row.
                If tempSubjectName07.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject07)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' Slot 08 with seven full slots ahead of it starts at recordNo 141, since 7 × 20 =
                ' 140.
                If tempSubjectName08.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject08)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' The label suffix uses PadLeft, which pads but never truncates. Question 9 shows
                ' as 09 and question 10 as 10. If a query ever returned more than 99 rows,
                ' question 100 would show as 100.
                If tempSubjectName09.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject09)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' At slot 10, ten full slots cover rows 1 to 200, and slot 10 alone takes rows 181
                ' to 200.
                If tempSubjectName10.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject10)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' Nothing limits the rows per slot here. If slot 11's query returns 25 rows, that
                ' subject gets questions 01 to 25 and every later recordNo shifts by 5.
                If tempSubjectName11.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject11)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' For slot 12 the second CodeItems pairs the label with the SubjectIdx column of
                ' each result row, not with tempSubjectIdx12, so btnOK later sends the idx the
                ' database returned.
                If tempSubjectName12.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject12)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' With twelve full slots ahead of it, slot 13 starts at recordNo 241.
                If tempSubjectName13.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject13)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' Slot 14 is skipped when its temp name is empty. TempValueReset empties every
                ' name at the start of SubjectCount, so any slot not captured in the call above is
                ' skipped here.
                If tempSubjectName14.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject14)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' Slot 15 with fourteen full slots ahead: 14 × 20 = 280, so its first row is 281.
                If tempSubjectName15.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject15)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' The grid is filled strictly in slot order, so slot 16's rows come after all rows
                ' of slots 01 to 15, whatever question numbers they hold.
                If tempSubjectName16.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject16)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' If only slots 01 and 17 are chosen and each returns 20 rows, slot 17 takes rows
                ' 21 to 40 and its labels run from 01 to 20.
                If tempSubjectName17.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject17)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' Slot 18 uses the same @ExampleType and @ExampleIdx as every other slot; only
                ' @SubjectIdx changes between the twenty queries.
                If tempSubjectName18.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject18)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' With eighteen full slots ahead of it, slot 19 starts at recordNo 361.
                If tempSubjectName19.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject19)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If

                ' For the last slot, with all twenty chosen and full, the grid ends at recordNo
                ' 400, and recordNo is 401 after the final increment.
                If tempSubjectName20.Length > 0 Then
                    Dim subjectNo As Integer = 1
                    Dim sql As String = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_SELECT"

                    Dim params() As SqlParameter = New SqlParameter(2) {}
                    params(0) = New SqlParameter("@ExampleType", exampleType)
                    params(1) = New SqlParameter("@ExampleIdx", exampleIdx)
                    params(2) = New SqlParameter("@SubjectIdx", CInt(fnCodeCurrentCode(cboSubject20)))

                    ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sql, params)

                    If ProgramDataBase.DataTable.Rows.Count > 0 Then
                        For Each row As DataRow In ProgramDataBase.DataTable.Rows
                            dgvAnswer.Rows.Add(New CodeItems(recordNo, subjectNo),
                                               New CodeItems(CStr(row.Item("SubjectName")) & " " & subjectNo.ToString.PadLeft(2, "0"c), row.Item("SubjectIdx")),
                                               CInt(row.Item("Answer")),
                                               CDbl(row.Item("Score")),
                                               CStr(row.Item("SubjectCode")))

                            subjectNo += 1
                            recordNo += 1
                        Next
                    End If
                End If


            Catch ex As Exception
                ' Rows added before the failure remain in the grid. OK was already enabled at the
                ' start of this method, so the form can still be saved with the grid as it stands.
                WriteErrorReport(Me.Text, ex)
            End Try

        Catch ex As Exception
            ' All three Catch blocks pass Me.Text, which Load set to the edit caption before
            ' calling this method.
            WriteErrorReport(Me.Text, ex)
        Finally
            ' The cursor is reset even when a query failed, because both inner blocks log their
            ' exceptions and carry on.
            Cursor = Cursors.Default
        End Try

    End Sub

    ''' <summary>
    ''' Handles all three type radios and gives every slot the subject list for the checked type,
    ''' with a numbered placeholder as its first entry.
    ''' </summary>
    Private Sub rdoType1_CheckedChanged(sender As Object, e As EventArgs) Handles rdoType1.CheckedChanged, rdoType2.CheckedChanged, rdoType3.CheckedChanged
        ' Clearing every combo drops the selected subject in each slot, so changing the type
        ' always empties all twenty slots.
        cboSubject01.Items.Clear()
        ' Only the combos change here. The temp fields and the grid keep what the last
        ' SubjectCount and grid build left, until btnInsert runs SubjectCount and UpdateGridView
        ' again.
        cboSubject02.Items.Clear()
        cboSubject03.Items.Clear()
        cboSubject04.Items.Clear()
        cboSubject05.Items.Clear()
        cboSubject06.Items.Clear()
        cboSubject07.Items.Clear()
        cboSubject08.Items.Clear()
        cboSubject09.Items.Clear()
        cboSubject10.Items.Clear()
        cboSubject11.Items.Clear()
        cboSubject12.Items.Clear()
        cboSubject13.Items.Clear()
        cboSubject14.Items.Clear()
        cboSubject15.Items.Clear()
        cboSubject16.Items.Clear()
        cboSubject17.Items.Clear()
        cboSubject18.Items.Clear()
        cboSubject19.Items.Clear()
        cboSubject20.Items.Clear()

        ' The designer checks rdoType1 inside InitializeComponent, which raises this handler, so
        ' the combos already hold the type-1 lists before Load runs. A switch raises
        ' CheckedChanged for both the radio losing its check and the one gaining it, so the lists
        ' are cleared and refilled twice.
        If rdoType1.Checked Then
            ' Each slot gets a placeholder ending in its own two-digit slot number. SubjectCount
            ' compares the combo text with exactly that string, so the text here and there must
            ' change together.
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject01, "과목 선택01")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject02, "과목 선택02")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject03, "과목 선택03")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject04, "과목 선택04")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject05, "과목 선택05")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject06, "과목 선택06")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject07, "과목 선택07")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject08, "과목 선택08")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject09, "과목 선택09")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject10, "과목 선택10")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject11, "과목 선택11")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject12, "과목 선택12")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject13, "과목 선택13")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject14, "과목 선택14")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject15, "과목 선택15")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject16, "과목 선택16")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject17, "과목 선택17")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject18, "과목 선택18")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject19, "과목 선택19")
            AutoComboBox.SetAutoComboRegularSubject_Type01(cboSubject20, "과목 선택20")
        ElseIf rdoType2.Checked Then
            ' The three branches differ only in which loader they call. btnOK maps rdoType2 to
            ' exampleType 1, and the load maps exampleType 1 back to rdoType2.
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject01, "과목 선택01")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject02, "과목 선택02")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject03, "과목 선택03")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject04, "과목 선택04")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject05, "과목 선택05")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject06, "과목 선택06")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject07, "과목 선택07")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject08, "과목 선택08")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject09, "과목 선택09")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject10, "과목 선택10")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject11, "과목 선택11")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject12, "과목 선택12")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject13, "과목 선택13")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject14, "과목 선택14")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject15, "과목 선택15")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject16, "과목 선택16")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject17, "과목 선택17")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject18, "과목 선택18")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject19, "과목 선택19")
            AutoComboBox.SetAutoComboRegularSubject_Type02(cboSubject20, "과목 선택20")
        ElseIf rdoType3.Checked Then
            ' rdoType3 corresponds to exampleType 2. When none of the radios is checked, no branch
            ' runs and every combo stays empty after the clear above.
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject01, "과목 선택01")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject02, "과목 선택02")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject03, "과목 선택03")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject04, "과목 선택04")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject05, "과목 선택05")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject06, "과목 선택06")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject07, "과목 선택07")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject08, "과목 선택08")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject09, "과목 선택09")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject10, "과목 선택10")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject11, "과목 선택11")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject12, "과목 선택12")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject13, "과목 선택13")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject14, "과목 선택14")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject15, "과목 선택15")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject16, "과목 선택16")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject17, "과목 선택17")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject18, "과목 선택18")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject19, "과목 선택19")
            AutoComboBox.SetAutoComboRegularSubject_Type03(cboSubject20, "과목 선택20")
        End If
    End Sub

    ''' <summary>
    ''' Checks the title and subjects, then builds a blank grid from the current slots. SubjectCount
    ''' must run before UpdateGridView, because the grid is built from the temp fields it fills.
    ''' </summary>
    Private Sub btnInsert_Click(sender As Object, e As EventArgs) Handles btnInsert.Click
        ' Trim makes a title of spaces only count as empty.
        If txtExampleTitle.Text.Trim().Length = 0 Then
            ' Validation stops at the first failure. With an empty title, SubjectCount is not
            ' called, so the temp fields keep their earlier values and the grid stays as it was.
            MsgBox("시험 명을 입력하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            txtExampleTitle.Focus()
            Exit Sub
        End If

        ' This call also refreshes the temp fields that UpdateGridView and later btnOK read.
        If SubjectCount() = 0 Then
            ' At this point SubjectCount has already reset every temp field, so the grid still on
            ' screen no longer matches them. OK keeps whatever state it had before.
            MsgBox("1개 이상의 과목을 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            cboSubject01.Focus()
            Exit Sub
        End If

        ' Nothing in this class disables OK again. After one successful press it stays enabled,
        ' even if a later press fails validation.
        Me.btnOK.Enabled = True
        ' UpdateGridView clears the grid first. In edit mode this replaces the loaded answers on
        ' screen with the defaults of answer 0 and score 5.
        UpdateGridView()
    End Sub

    ''' <summary>
    ''' Returns how many slots hold a subject and captures each chosen slot's name, idx and code
    ''' into the temp fields.
    ''' </summary>
    Private Function SubjectCount() As Integer

        ' subjectTotCnt counts chosen slots, not questions. btnInsert treats 0 as nothing chosen,
        ' and RegularExampleInfoUpdate ignores the result.
        Dim subjectTotCnt As Integer = 0
        ' Each call starts from empty temp fields, so a slot set back to its placeholder does not
        ' keep its earlier subject.
        TempValueReset()

        ' The placeholder text given by the CheckedChanged handler marks an empty slot, and any
        ' other text counts as chosen. Slots may be left blank between chosen ones. With slots 01
        ' and 03 chosen, the count is 2 and slot 02 keeps its reset values.
        If Not (cboSubject01.Text = "과목 선택01") Then
            ' The name is the combo's visible text. UpdateGridView later uses it as the label
            ' prefix for each of the slot's questions.
            tempSubjectName01 = cboSubject01.Text
            ' fnCodeCurrentCode's result is assigned to the Integer field by implicit conversion,
            ' and this is the value btnOK sends as @SubjectIdx01.
            tempSubjectIdx01 = fnCodeCurrentCode(cboSubject01)
            ' fnCodeCurrentCode2 gives the value kept as the slot's code, which ends up in the
            ' last cell of each of the slot's grid rows.
            tempSubjectCode01 = fnCodeCurrentCode2(cboSubject01)
            subjectTotCnt += 1
        End If

        ' Nothing rejects the same subject in two slots. Both slots are counted, both get a block
        ' of grid rows, and both idx values are sent with the sheet.
        If Not (cboSubject02.Text = "과목 선택02") Then
            tempSubjectName02 = cboSubject02.Text
            tempSubjectIdx02 = fnCodeCurrentCode(cboSubject02)
            tempSubjectCode02 = fnCodeCurrentCode2(cboSubject02)
            subjectTotCnt += 1
        End If

        If Not (cboSubject03.Text = "과목 선택03") Then
            tempSubjectName03 = cboSubject03.Text
            tempSubjectIdx03 = fnCodeCurrentCode(cboSubject03)
            tempSubjectCode03 = fnCodeCurrentCode2(cboSubject03)
            subjectTotCnt += 1
        End If

        If Not (cboSubject04.Text = "과목 선택04") Then
            tempSubjectName04 = cboSubject04.Text
            tempSubjectIdx04 = fnCodeCurrentCode(cboSubject04)
            tempSubjectCode04 = fnCodeCurrentCode2(cboSubject04)
            subjectTotCnt += 1
        End If

        If Not (cboSubject05.Text = "과목 선택05") Then
            tempSubjectName05 = cboSubject05.Text
            tempSubjectIdx05 = fnCodeCurrentCode(cboSubject05)
            tempSubjectCode05 = fnCodeCurrentCode2(cboSubject05)
            subjectTotCnt += 1
        End If

        If Not (cboSubject06.Text = "과목 선택06") Then
            tempSubjectName06 = cboSubject06.Text
            tempSubjectIdx06 = fnCodeCurrentCode(cboSubject06)
            tempSubjectCode06 = fnCodeCurrentCode2(cboSubject06)
            subjectTotCnt += 1
        End If

        If Not (cboSubject07.Text = "과목 선택07") Then
            tempSubjectName07 = cboSubject07.Text
            tempSubjectIdx07 = fnCodeCurrentCode(cboSubject07)
            tempSubjectCode07 = fnCodeCurrentCode2(cboSubject07)
            subjectTotCnt += 1
        End If

        If Not (cboSubject08.Text = "과목 선택08") Then
            tempSubjectName08 = cboSubject08.Text
            tempSubjectIdx08 = fnCodeCurrentCode(cboSubject08)
            tempSubjectCode08 = fnCodeCurrentCode2(cboSubject08)
            subjectTotCnt += 1
        End If

        If Not (cboSubject09.Text = "과목 선택09") Then
            tempSubjectName09 = cboSubject09.Text
            tempSubjectIdx09 = fnCodeCurrentCode(cboSubject09)
            tempSubjectCode09 = fnCodeCurrentCode2(cboSubject09)
            subjectTotCnt += 1
        End If

        If Not (cboSubject10.Text = "과목 선택10") Then
            tempSubjectName10 = cboSubject10.Text
            tempSubjectIdx10 = fnCodeCurrentCode(cboSubject10)
            tempSubjectCode10 = fnCodeCurrentCode2(cboSubject10)
            subjectTotCnt += 1
        End If

        If Not (cboSubject11.Text = "과목 선택11") Then
            tempSubjectName11 = cboSubject11.Text
            tempSubjectIdx11 = fnCodeCurrentCode(cboSubject11)
            tempSubjectCode11 = fnCodeCurrentCode2(cboSubject11)
            subjectTotCnt += 1
        End If

        If Not (cboSubject12.Text = "과목 선택12") Then
            tempSubjectName12 = cboSubject12.Text
            tempSubjectIdx12 = fnCodeCurrentCode(cboSubject12)
            tempSubjectCode12 = fnCodeCurrentCode2(cboSubject12)
            subjectTotCnt += 1
        End If

        If Not (cboSubject13.Text = "과목 선택13") Then
            tempSubjectName13 = cboSubject13.Text
            tempSubjectIdx13 = fnCodeCurrentCode(cboSubject13)
            tempSubjectCode13 = fnCodeCurrentCode2(cboSubject13)
            subjectTotCnt += 1
        End If

        If Not (cboSubject14.Text = "과목 선택14") Then
            tempSubjectName14 = cboSubject14.Text
            tempSubjectIdx14 = fnCodeCurrentCode(cboSubject14)
            tempSubjectCode14 = fnCodeCurrentCode2(cboSubject14)
            subjectTotCnt += 1
        End If

        If Not (cboSubject15.Text = "과목 선택15") Then
            tempSubjectName15 = cboSubject15.Text
            tempSubjectIdx15 = fnCodeCurrentCode(cboSubject15)
            tempSubjectCode15 = fnCodeCurrentCode2(cboSubject15)
            subjectTotCnt += 1
        End If

        If Not (cboSubject16.Text = "과목 선택16") Then
            tempSubjectName16 = cboSubject16.Text
            tempSubjectIdx16 = fnCodeCurrentCode(cboSubject16)
            tempSubjectCode16 = fnCodeCurrentCode2(cboSubject16)
            subjectTotCnt += 1
        End If

        If Not (cboSubject17.Text = "과목 선택17") Then
            tempSubjectName17 = cboSubject17.Text
            tempSubjectIdx17 = fnCodeCurrentCode(cboSubject17)
            tempSubjectCode17 = fnCodeCurrentCode2(cboSubject17)
            subjectTotCnt += 1
        End If

        If Not (cboSubject18.Text = "과목 선택18") Then
            tempSubjectName18 = cboSubject18.Text
            tempSubjectIdx18 = fnCodeCurrentCode(cboSubject18)
            tempSubjectCode18 = fnCodeCurrentCode2(cboSubject18)
            subjectTotCnt += 1
        End If

        If Not (cboSubject19.Text = "과목 선택19") Then
            tempSubjectName19 = cboSubject19.Text
            tempSubjectIdx19 = fnCodeCurrentCode(cboSubject19)
            tempSubjectCode19 = fnCodeCurrentCode2(cboSubject19)
            subjectTotCnt += 1
        End If

        ' Slots are checked independently of one another. The order of the checks only fixes which
        ' temp fields are filled, not the count.
        If Not (cboSubject20.Text = "과목 선택20") Then
            tempSubjectName20 = cboSubject20.Text
            tempSubjectIdx20 = fnCodeCurrentCode(cboSubject20)
            tempSubjectCode20 = fnCodeCurrentCode2(cboSubject20)
            subjectTotCnt += 1
        End If

        ' With slots 01, 05 and 20 chosen, this returns 3, and every other slot's temp fields hold
        ' the reset values.
        Return subjectTotCnt

    End Function

    ''' <summary>
    ''' Builds a blank answer grid from the temp fields, one block of questions per chosen slot in
    ''' slot order.
    ''' </summary>
    Private Sub UpdateGridView()
        ' A failure here is only logged. Rows added before it stay in the grid, and btnInsert has
        ' already enabled OK.
        Try
            ' gridRowNo is the running row number placed in cell 0 across all blocks. The
            ' per-subject question number comes from the For variable.
            Dim gridRowNo As Integer = 1
            ' Rebuilding discards every answer and score already in the grid, including those
            ' loaded for an existing sheet.
            dgvAnswer.Rows.Clear()

            If tempSubjectName01.Length > 0 Then
                ' Each chosen subject gets a fixed block of 20 questions, with answer 0 and score
                ' 5. With three subjects the grid has rows 1 to 60, and each subject totals 20 × 5
                ' = 100 points by default. gridRowNo runs on across subjects while subjectNo
                ' restarts at 1.
                For subjectNo = 1 To 20
                    ' The second CodeItems pairs the label with tempSubjectIdx01, which btnOK
                    ' reads back as @SubjectIdx for each of these 20 rows.
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName01 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx01),
                                       0,
                                       5,
                                       tempSubjectCode01)
                    ' Incrementing after each row makes slot 01's last row 20, so the next block
                    ' starts at 21.
                    gridRowNo += 1
                Next
            End If

            ' If slot 01 is empty, slot 02's block starts at row 1; otherwise it starts at 21.
            If tempSubjectName02.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName02 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx02),
                                       0,
                                       5,
                                       tempSubjectCode02)
                    gridRowNo += 1
                Next
            End If

            ' Slot 03's block starts right after the last chosen slot before it, so with only slot
            ' 03 chosen it covers rows 1 to 20.
            If tempSubjectName03.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName03 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx03),
                                       0,
                                       5,
                                       tempSubjectCode03)
                    gridRowNo += 1
                Next
            End If

            ' The default score is 5 for each row. btnOK sends whatever the user typed into the
            ' score cell, converted with CDbl.
            If tempSubjectName04.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName04 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx04),
                                       0,
                                       5,
                                       tempSubjectCode04)
                    gridRowNo += 1
                Next
            End If

            ' With every earlier slot chosen, slot 05 covers rows 81 to 100.
            If tempSubjectName05.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName05 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx05),
                                       0,
                                       5,
                                       tempSubjectCode05)
                    gridRowNo += 1
                Next
            End If

            ' Only the name decides whether a block is built, so a slot whose captured code is
            ' empty still gets its 20 rows, each carrying that empty code.
            If tempSubjectName06.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName06 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx06),
                                       0,
                                       5,
                                       tempSubjectCode06)
                    gridRowNo += 1
                Next
            End If

            ' Slot 07's labels are built from tempSubjectName07, the combo text captured by
            ' SubjectCount. The load, by contrast, takes the names from the answer query.
            If tempSubjectName07.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName07 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx07),
                                       0,
                                       5,
                                       tempSubjectCode07)
                    gridRowNo += 1
                Next
            End If

            ' With all earlier slots chosen, slot 08 covers rows 141 to 160.
            If tempSubjectName08.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName08 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx08),
                                       0,
                                       5,
                                       tempSubjectCode08)
                    gridRowNo += 1
                Next
            End If

            ' The For statement declares subjectNo itself, so the variable exists only inside the
            ' loop and each block starts again at 1.
            If tempSubjectName09.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName09 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx09),
                                       0,
                                       5,
                                       tempSubjectCode09)
                    gridRowNo += 1
                Next
            End If

            ' Ten chosen slots give 200 rows, and btnOK would then make 200 insert calls.
            If tempSubjectName10.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName10 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx10),
                                       0,
                                       5,
                                       tempSubjectCode10)
                    gridRowNo += 1
                Next
            End If

            ' Blocks follow slot order only and are never sorted by subject, so slot 11's rows
            ' always come right after slot 10's.
            If tempSubjectName11.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName11 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx11),
                                       0,
                                       5,
                                       tempSubjectCode11)
                    gridRowNo += 1
                Next
            End If

            ' With all earlier slots chosen, slot 12 covers rows 221 to 240.
            If tempSubjectName12.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName12 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx12),
                                       0,
                                       5,
                                       tempSubjectCode12)
                    gridRowNo += 1
                Next
            End If

            ' Each block here is always 20 rows, whatever the stored question count was.
            ' Rebuilding an existing sheet whose subject had more or fewer rows therefore shows 20
            ' rows for it.
            If tempSubjectName13.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName13 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx13),
                                       0,
                                       5,
                                       tempSubjectCode13)
                    gridRowNo += 1
                Next
            End If

            ' With all earlier slots chosen, slot 14 covers rows 261 to 280.
            If tempSubjectName14.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName14 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx14),
                                       0,
                                       5,
                                       tempSubjectCode14)
                    gridRowNo += 1
                Next
            End If

            ' Every block starts with answer 0 in each row. btnOK sends that 0 unless the user
            ' changes the cell.
            If tempSubjectName15.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName15 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx15),
                                       0,
                                       5,
                                       tempSubjectCode15)
                    gridRowNo += 1
                Next
            End If

            ' With all earlier slots chosen, slot 16 covers rows 301 to 320.
            If tempSubjectName16.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName16 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx16),
                                       0,
                                       5,
                                       tempSubjectCode16)
                    gridRowNo += 1
                Next
            End If

            ' With all earlier slots chosen, slot 17 covers rows 321 to 340.
            If tempSubjectName17.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName17 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx17),
                                       0,
                                       5,
                                       tempSubjectCode17)
                    gridRowNo += 1
                Next
            End If

            ' With all earlier slots chosen, slot 18 covers rows 341 to 360.
            If tempSubjectName18.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName18 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx18),
                                       0,
                                       5,
                                       tempSubjectCode18)
                    gridRowNo += 1
                Next
            End If

            ' With all earlier slots chosen, slot 19 covers rows 361 to 380.
            If tempSubjectName19.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName19 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx19),
                                       0,
                                       5,
                                       tempSubjectCode19)
                    gridRowNo += 1
                Next
            End If

            ' With all twenty slots chosen, the grid holds 400 data rows plus the new-row
            ' placeholder. Rows.Count is then 401, and btnOK's loop runs i from 0 to 399.
            If tempSubjectName20.Length > 0 Then
                For subjectNo = 1 To 20
                    dgvAnswer.Rows.Add(New CodeItems(gridRowNo, subjectNo),
                                       New CodeItems(tempSubjectName20 & " " & subjectNo.ToString.PadLeft(2, "0"c), tempSubjectIdx20),
                                       0,
                                       5,
                                       tempSubjectCode20)
                    gridRowNo += 1
                Next
            End If

        Catch ex As Exception
            ' The error is logged under the form's caption, which is the edit caption when Load
            ' set it and the designer caption otherwise.
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    ''' <summary>
    ''' Resets all sixty temp fields to their unused values. It runs at the start of every
    ''' SubjectCount.
    ''' </summary>
    Private Sub TempValueReset()
        ' Empty names are what every Length > 0 check treats as an unused slot.
        tempSubjectName01 = String.Empty
        tempSubjectName02 = String.Empty
        tempSubjectName03 = String.Empty
        tempSubjectName04 = String.Empty
        tempSubjectName05 = String.Empty
        tempSubjectName06 = String.Empty
        tempSubjectName07 = String.Empty
        tempSubjectName08 = String.Empty
        tempSubjectName09 = String.Empty
        tempSubjectName10 = String.Empty
        tempSubjectName11 = String.Empty
        tempSubjectName12 = String.Empty
        tempSubjectName13 = String.Empty
        tempSubjectName14 = String.Empty
        tempSubjectName15 = String.Empty
        tempSubjectName16 = String.Empty
        tempSubjectName17 = String.Empty
        tempSubjectName18 = String.Empty
        tempSubjectName19 = String.Empty
        tempSubjectName20 = String.Empty

        ' 0 is the idx btnOK sends for an unused slot.
        tempSubjectIdx01 = 0
        tempSubjectIdx02 = 0
        tempSubjectIdx03 = 0
        tempSubjectIdx04 = 0
        tempSubjectIdx05 = 0
        tempSubjectIdx06 = 0
        tempSubjectIdx07 = 0
        tempSubjectIdx08 = 0
        tempSubjectIdx09 = 0
        tempSubjectIdx10 = 0
        tempSubjectIdx11 = 0
        tempSubjectIdx12 = 0
        tempSubjectIdx13 = 0
        tempSubjectIdx14 = 0
        tempSubjectIdx15 = 0
        tempSubjectIdx16 = 0
        tempSubjectIdx17 = 0
        tempSubjectIdx18 = 0
        tempSubjectIdx19 = 0
        tempSubjectIdx20 = 0

        ' No grid row is built for an unused slot, so these empty codes are never sent.
        tempSubjectCode01 = String.Empty
        tempSubjectCode02 = String.Empty
        tempSubjectCode03 = String.Empty
        tempSubjectCode04 = String.Empty
        tempSubjectCode05 = String.Empty
        tempSubjectCode06 = String.Empty
        tempSubjectCode07 = String.Empty
        tempSubjectCode08 = String.Empty
        tempSubjectCode09 = String.Empty
        tempSubjectCode10 = String.Empty
        tempSubjectCode11 = String.Empty
        tempSubjectCode12 = String.Empty
        tempSubjectCode13 = String.Empty
        tempSubjectCode14 = String.Empty
        tempSubjectCode15 = String.Empty
        tempSubjectCode16 = String.Empty
        tempSubjectCode17 = String.Empty
        tempSubjectCode18 = String.Empty
        tempSubjectCode19 = String.Empty
        tempSubjectCode20 = String.Empty

    End Sub


    ''' <summary>
    ''' Saves the sheet through SP_REGULAR_EXAMPLE_INSERT_UPDATE. A positive scalar result is the
    ''' sheet's idx. Depending on the mode, the answers are then left alone, rewritten, or inserted
    ''' for the first time.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' exampleIdxCore stays 0 until ExecuteScalar returns. If that call throws, no answer call
        ' ever runs with this 0.
        Dim exampleIdxCore As Integer = 0

        ' The type is taken from the radios again, so a loaded value outside 0 to 2 is replaced by
        ' the checked radio.
        If rdoType1.Checked Then
            ' The radios are read again here because exampleType was last set by the load. The
            ' user can switch the type afterwards in register mode or in unlocked edit mode.
            exampleType = 0
        ElseIf rdoType2.Checked Then
            exampleType = 1
        ElseIf rdoType3.Checked Then
            exampleType = 2
        End If

        '수정일 경우
        If exampleIdx > 0 Then
            '정답 입력후 수정일 경우
            If isAnswer Then
                ' Answers are locked here, so only the sheet row is updated and the stored answers
                ' stay as they are.
                Try
                    ' The wait cursor covers the whole save, and the Finally below resets it on
                    ' every path.
                    Cursor = Cursors.WaitCursor

                    ' MssqlConncetion and MssqlCommand are shared objects. The Finally below
                    ' closes the connection on every path, including the Exit Sub branches.
                    MssqlConncetion.Open()
                    ' CommandType StoredProcedure makes SqlClient treat CommandText as a procedure
                    ' name and send the parameters by name.
                    MssqlCommand.CommandType = CommandType.StoredProcedure
                    MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_INSERT_UPDATE"
                    ' The twenty slots come from the temp fields that the last SubjectCount call
                    ' filled, during load or in btnInsert, not from the combos as they stand now.
                    ' This keeps the sheet's subjects in step with the grid rows built from the
                    ' same call. Unused slots send 0 after TempValueReset.
                    With MssqlCommand.Parameters
                        ' The command is reused across procedures, so its parameters are cleared
                        ' before each new set.
                        .Clear()
                        ' In this branch @ExampleIdx is the loaded sheet's idx, passed in through
                        ' the constructor.
                        .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdx
                        .Add("@ExampleType", SqlDbType.Int).Value = exampleType
                        ' The title is sent as typed, without Trim.
                        .Add("@ExampleTitle", SqlDbType.VarChar).Value = txtExampleTitle.Text

                        ' btnInsert is disabled in this mode, so these are the temp fields
                        ' captured during the load.
                        .Add("@SubjectIdx01", SqlDbType.Int).Value = tempSubjectIdx01
                        .Add("@SubjectIdx02", SqlDbType.Int).Value = tempSubjectIdx02
                        .Add("@SubjectIdx03", SqlDbType.Int).Value = tempSubjectIdx03
                        .Add("@SubjectIdx04", SqlDbType.Int).Value = tempSubjectIdx04
                        .Add("@SubjectIdx05", SqlDbType.Int).Value = tempSubjectIdx05
                        .Add("@SubjectIdx06", SqlDbType.Int).Value = tempSubjectIdx06
                        .Add("@SubjectIdx07", SqlDbType.Int).Value = tempSubjectIdx07
                        .Add("@SubjectIdx08", SqlDbType.Int).Value = tempSubjectIdx08
                        .Add("@SubjectIdx09", SqlDbType.Int).Value = tempSubjectIdx09
                        .Add("@SubjectIdx10", SqlDbType.Int).Value = tempSubjectIdx10
                        .Add("@SubjectIdx11", SqlDbType.Int).Value = tempSubjectIdx11
                        .Add("@SubjectIdx12", SqlDbType.Int).Value = tempSubjectIdx12
                        .Add("@SubjectIdx13", SqlDbType.Int).Value = tempSubjectIdx13
                        .Add("@SubjectIdx14", SqlDbType.Int).Value = tempSubjectIdx14
                        .Add("@SubjectIdx15", SqlDbType.Int).Value = tempSubjectIdx15
                        .Add("@SubjectIdx16", SqlDbType.Int).Value = tempSubjectIdx16
                        .Add("@SubjectIdx17", SqlDbType.Int).Value = tempSubjectIdx17
                        .Add("@SubjectIdx18", SqlDbType.Int).Value = tempSubjectIdx18
                        .Add("@SubjectIdx19", SqlDbType.Int).Value = tempSubjectIdx19
                        .Add("@SubjectIdx20", SqlDbType.Int).Value = tempSubjectIdx20

                        ' SmallDateTime rounds to the minute and covers a narrower range than
                        ' DateTime, so a picker value outside that range makes the call fail.
                        .Add("@RegDate", SqlDbType.SmallDateTime).Value = dtpRegDate.Value
                    End With

                    ' A result of 0 or less is treated as failure, and only the message below is
                    ' shown.
                    exampleIdxCore = CInt(MssqlCommand.ExecuteScalar())

                    ' Only a positive idx counts as success, which is the same test the other two
                    ' branches use.
                    If exampleIdxCore > 0 Then
                        ShowMsg("시험지 수정이 완료되었습니다", 2)
                        ' AddWorking gets the title and the returned idx as text. Both edit
                        ' branches log the same Update entry.
                        AddWorking(WorkingLogDiv.Update, "정시시험 수정", txtExampleTitle.Text, CStr(exampleIdxCore))

                        ' DialogResult OK is set only after the procedure returns a positive idx.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else
                        ' DialogResult is left unchanged on this path, so the caller does not
                        ' receive OK.
                        MsgBox("시험지 수정에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                        Exit Sub
                    End If

                Catch ex As Exception
                    ' Exceptions from Open or ExecuteScalar land here. They are only logged, with
                    ' no message box, and DialogResult stays unchanged.
                    WriteErrorReport(Me.Text, ex)
                Finally
                    ' Close runs even if Open failed, and SqlConnection.Close on a closed
                    ' connection does nothing.
                    MssqlConncetion.Close()
                    Cursor = Cursors.Default
                End Try

            Else
                ' This Try covers the sheet save. The answer rewrite below has its own Try blocks,
                ' and each of them shows its own message.
                Try
                    Cursor = Cursors.WaitCursor

                    ' The shared connection stays open for the sheet save, the delete and every
                    ' insert, and only this branch's Finally closes it.
                    MssqlConncetion.Open()
                    MssqlCommand.CommandType = CommandType.StoredProcedure
                    MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_INSERT_UPDATE"

                    With MssqlCommand.Parameters
                        .Clear()
                        .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdx
                        .Add("@ExampleType", SqlDbType.Int).Value = exampleType
                        .Add("@ExampleTitle", SqlDbType.VarChar).Value = txtExampleTitle.Text

                        ' These temp fields come from the load's SubjectCount, unless btnInsert
                        ' ran since, in which case they match the rebuilt grid.
                        .Add("@SubjectIdx01", SqlDbType.Int).Value = tempSubjectIdx01
                        .Add("@SubjectIdx02", SqlDbType.Int).Value = tempSubjectIdx02
                        .Add("@SubjectIdx03", SqlDbType.Int).Value = tempSubjectIdx03
                        .Add("@SubjectIdx04", SqlDbType.Int).Value = tempSubjectIdx04
                        .Add("@SubjectIdx05", SqlDbType.Int).Value = tempSubjectIdx05
                        .Add("@SubjectIdx06", SqlDbType.Int).Value = tempSubjectIdx06
                        .Add("@SubjectIdx07", SqlDbType.Int).Value = tempSubjectIdx07
                        .Add("@SubjectIdx08", SqlDbType.Int).Value = tempSubjectIdx08
                        .Add("@SubjectIdx09", SqlDbType.Int).Value = tempSubjectIdx09
                        .Add("@SubjectIdx10", SqlDbType.Int).Value = tempSubjectIdx10
                        .Add("@SubjectIdx11", SqlDbType.Int).Value = tempSubjectIdx11
                        .Add("@SubjectIdx12", SqlDbType.Int).Value = tempSubjectIdx12
                        .Add("@SubjectIdx13", SqlDbType.Int).Value = tempSubjectIdx13
                        .Add("@SubjectIdx14", SqlDbType.Int).Value = tempSubjectIdx14
                        .Add("@SubjectIdx15", SqlDbType.Int).Value = tempSubjectIdx15
                        .Add("@SubjectIdx16", SqlDbType.Int).Value = tempSubjectIdx16
                        .Add("@SubjectIdx17", SqlDbType.Int).Value = tempSubjectIdx17
                        .Add("@SubjectIdx18", SqlDbType.Int).Value = tempSubjectIdx18
                        .Add("@SubjectIdx19", SqlDbType.Int).Value = tempSubjectIdx19
                        .Add("@SubjectIdx20", SqlDbType.Int).Value = tempSubjectIdx20

                        .Add("@RegDate", SqlDbType.SmallDateTime).Value = dtpRegDate.Value
                    End With

                    ' ExecuteScalar returns the first column of the first row. If the procedure
                    ' returns no row, the result is Nothing, CInt turns it into 0, and the failure
                    ' branch below runs.
                    exampleIdxCore = CInt(MssqlCommand.ExecuteScalar())

                    ' Answers are not yet locked, so every stored answer for the sheet is deleted
                    ' and rewritten from the grid. The grid must therefore hold the complete
                    ' answer set, not just the changed rows.
                    If exampleIdxCore > 0 Then
                        ' The transaction begins after the sheet row is saved. That save is
                        ' therefore outside the transaction and stays even if the answers roll
                        ' back.
                        Dim answerTran As SqlTransaction = MssqlConncetion.BeginTransaction()
                        ' SqlClient requires a command on a connection with a pending local
                        ' transaction to have Transaction set; otherwise executing it throws.
                        MssqlCommand.Transaction = answerTran

                        Try
                            MssqlCommand.CommandType = CommandType.StoredProcedure
                            ' The delete takes only @ExampleIdx, so it covers every subject of the
                            ' sheet at once.
                            MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_DELETE"

                            With MssqlCommand.Parameters
                                .Clear()
                                ' The delete is keyed by the idx the procedure returned, not by
                                ' the field.
                                .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdxCore
                            End With

                            ' The delete is not final until the Commit below.
                            MssqlCommand.ExecuteNonQuery()

                        Catch ex As Exception
                            ' If the delete fails, nothing is inserted: the stored answers stay.
                            answerTran.Rollback()
                            ' Clearing Transaction after Rollback lets the shared command run
                            ' without a transaction the next time it is used.
                            MssqlCommand.Transaction = Nothing
                            MsgBox("시험지 정답 수정에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                            WriteErrorReport(Me.Text, ex)
                            ' Exit Sub here still runs the outer Finally, so the connection is
                            ' closed and the cursor reset.
                            Exit Sub
                        End Try

                        Try
                            MssqlCommand.CommandType = CommandType.StoredProcedure
                            ' CommandText is set once, and only the parameter values change for
                            ' each row.
                            MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_INSERT"

                            ' The grid's last row is the new-row placeholder, because
                            ' AllowUserToAddRows keeps its default of True, so the loop stops at
                            ' Count - 2. With two subjects the grid holds 40 data rows and the
                            ' placeholder, so Count is 41 and i runs from 0 to 39.
                            For i As Integer = 0 To dgvAnswer.Rows.Count - 2
                                ' Parameters are cleared for every row, because the same command
                                ' object is reused for each insert.
                                With MssqlCommand.Parameters
                                    .Clear()
                                    ' Every row uses exampleIdxCore, the idx just returned, which
                                    ' in this branch is the sheet being edited.
                                    .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdxCore
                                    ' @Question and @SubjectIdx take CodeData from the CodeItems
                                    ' in cells 0 and 1, and @SubjectCode takes the hidden column
                                    ' 4. The column order used by UpdateGridView and by the load
                                    ' must be kept.
                                    .Add("@Question", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(0).Value).CodeData
                                    .Add("@SubjectIdx", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(1).Value).CodeData
                                    .Add("@SubjectCode", SqlDbType.VarChar).Value = dgvAnswer.Rows(i).Cells(4).Value
                                    ' @Answer takes the cell value unconverted, and SqlClient
                                    ' converts it to Int when the command runs.
                                    .Add("@Answer", SqlDbType.Int).Value = dgvAnswer.Rows(i).Cells(2).Value
                                    ' The score cell is converted to Double and sent as Real.
                                    .Add("@Score", SqlDbType.Real).Value = CDbl(dgvAnswer.Rows(i).Cells(3).Value)
                                End With

                                ' There is one call per row inside the transaction, so two
                                ' subjects mean 40 calls before Commit.
                                MssqlCommand.ExecuteNonQuery()
                            Next

                            ' Commit makes the delete and all the inserts permanent together.
                            answerTran.Commit()
                            MssqlCommand.Transaction = Nothing

                            ' The success message appears only after Commit.
                            ShowMsg("시험지 수정이 완료되었습니다", 2)
                            AddWorking(WorkingLogDiv.Update, "정시시험 수정", txtExampleTitle.Text, CStr(exampleIdxCore))
                            Me.DialogResult = Windows.Forms.DialogResult.OK
                        Catch ex As Exception
                            ' Rollback also undoes the delete above, since both ran in answerTran,
                            ' so the stored answers return as they were. The sheet row saved
                            ' before BeginTransaction is not rolled back.
                            answerTran.Rollback()
                            MssqlCommand.Transaction = Nothing
                            MsgBox("시험지 정답 입력에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                            WriteErrorReport("frmCaldaTiaRegister:btnOK_Click_Modify02_02", ex)
                            ' Exit Sub inside the Try still runs the outer Finally, which closes
                            ' the connection and resets the cursor.
                            Exit Sub
                        End Try

                    Else
                        ' This path is reached when the sheet save returns 0 or less, so no delete
                        ' has been run.
                        MsgBox("시험지 수정에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                        Exit Sub
                    End If

                Catch ex As Exception
                    ' Only the sheet save and its setup can reach this Catch. The delete and the
                    ' inserts catch their own exceptions.
                    WriteErrorReport(Me.Text, ex)
                Finally
                    ' The connection closes here on every path of this branch, including the Exit
                    ' Sub returns inside the answer blocks.
                    MssqlConncetion.Close()
                    Cursor = Cursors.Default
                End Try
            End If
        Else
            ' For a new sheet @ExampleIdx is 0. The scalar result is the new idx used for every
            ' answer row.
            Try
                ' As in the edit branches, the cursor is reset in the Finally below.
                Cursor = Cursors.WaitCursor

                ' Open throws if the shared connection is already open. Each branch of this method
                ' closes it in its Finally, so a previous save does not leave it open.
                MssqlConncetion.Open()
                MssqlCommand.CommandType = CommandType.StoredProcedure
                ' The same procedure serves both register and edit; here the only difference in
                ' the call is the @ExampleIdx value of 0.
                MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_INSERT_UPDATE"

                ' For a new sheet, the slots and the grid both come from the SubjectCount run in
                ' btnInsert, which is also the only place that enables OK in register mode.
                With MssqlCommand.Parameters
                    .Clear()
                    .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdx
                    .Add("@ExampleType", SqlDbType.Int).Value = exampleType
                    .Add("@ExampleTitle", SqlDbType.VarChar).Value = txtExampleTitle.Text

                    .Add("@SubjectIdx01", SqlDbType.Int).Value = tempSubjectIdx01
                    .Add("@SubjectIdx02", SqlDbType.Int).Value = tempSubjectIdx02
                    .Add("@SubjectIdx03", SqlDbType.Int).Value = tempSubjectIdx03
                    .Add("@SubjectIdx04", SqlDbType.Int).Value = tempSubjectIdx04
                    .Add("@SubjectIdx05", SqlDbType.Int).Value = tempSubjectIdx05
                    .Add("@SubjectIdx06", SqlDbType.Int).Value = tempSubjectIdx06
                    .Add("@SubjectIdx07", SqlDbType.Int).Value = tempSubjectIdx07
                    .Add("@SubjectIdx08", SqlDbType.Int).Value = tempSubjectIdx08
                    .Add("@SubjectIdx09", SqlDbType.Int).Value = tempSubjectIdx09
                    .Add("@SubjectIdx10", SqlDbType.Int).Value = tempSubjectIdx10
                    .Add("@SubjectIdx11", SqlDbType.Int).Value = tempSubjectIdx11
                    .Add("@SubjectIdx12", SqlDbType.Int).Value = tempSubjectIdx12
                    .Add("@SubjectIdx13", SqlDbType.Int).Value = tempSubjectIdx13
                    .Add("@SubjectIdx14", SqlDbType.Int).Value = tempSubjectIdx14
                    .Add("@SubjectIdx15", SqlDbType.Int).Value = tempSubjectIdx15
                    .Add("@SubjectIdx16", SqlDbType.Int).Value = tempSubjectIdx16
                    .Add("@SubjectIdx17", SqlDbType.Int).Value = tempSubjectIdx17
                    .Add("@SubjectIdx18", SqlDbType.Int).Value = tempSubjectIdx18
                    .Add("@SubjectIdx19", SqlDbType.Int).Value = tempSubjectIdx19
                    .Add("@SubjectIdx20", SqlDbType.Int).Value = tempSubjectIdx20

                    .Add("@RegDate", SqlDbType.SmallDateTime).Value = dtpRegDate.Value
                End With

                ' exampleIdx itself is not updated with the returned idx, so the field stays 0
                ' after a successful save.
                exampleIdxCore = CInt(MssqlCommand.ExecuteScalar())

                If exampleIdxCore > 0 Then

                    ' No transaction is used here, so each insert is committed as it runs.
                    Try
                        'SP_REGULAR_EXAMPLE_ANSWER_INSERT
                        MssqlCommand.CommandType = CommandType.StoredProcedure
                        ' CommandText is set once before the loop, and only the parameters change
                        ' for each row.
                        MssqlCommand.CommandText = PublicVars.AdminCode & ".." & "SP_REGULAR_EXAMPLE_ANSWER_INSERT"

                        ' Count - 2 skips the new-row placeholder at the bottom of the grid. For
                        ' example, three subjects give 60 data rows, Count is 61, and i runs from
                        ' 0 to 59.
                        For i As Integer = 0 To dgvAnswer.Rows.Count - 2
                            With MssqlCommand.Parameters
                                .Clear()
                                ' Every answer row is keyed by the new idx from the scalar, never
                                ' by the field.
                                .Add("@ExampleIdx", SqlDbType.Int).Value = exampleIdxCore
                                .Add("@Question", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(0).Value).CodeData
                                .Add("@SubjectIdx", SqlDbType.Int).Value = fnCtypeCodeItems(dgvAnswer.Rows(i).Cells(1).Value).CodeData
                                .Add("@SubjectCode", SqlDbType.VarChar).Value = dgvAnswer.Rows(i).Cells(4).Value
                                .Add("@Answer", SqlDbType.Int).Value = dgvAnswer.Rows(i).Cells(2).Value
                                .Add("@Score", SqlDbType.Real).Value = CDbl(dgvAnswer.Rows(i).Cells(3).Value)
                            End With


                            ' Rows are inserted one call at a time in grid order. A failure stops
                            ' the loop at that row.
                            MssqlCommand.ExecuteNonQuery()
                        Next

                        ' The success message and the log entry come only after the last row is
                        ' written.
                        ShowMsg("시험지 등록이 완료되었습니다", 2)
                        ' The log entry uses Insert and the register text here, while the edit
                        ' branches use Update.
                        AddWorking(WorkingLogDiv.Insert, "정시시험 등록", txtExampleTitle.Text, CStr(exampleIdxCore))
                        ' DialogResult OK is set only after every answer row has been written.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Catch ex As Exception
                        ' If any answer row fails, the new sheet's TB_REGULAR_EXAMPLE row is
                        ' passed to RemoveQuery by its idx before the message is shown.
                        ProgramDataBase.RemoveQuery(String.Empty, "TB_REGULAR_EXAMPLE", "ExampleIdx", CStr(exampleIdxCore), True)
                        ' RemoveQuery runs before the message box, and the error is logged last.
                        MsgBox("시험지 정답 입력에 실패하였습니다", MsgBoxStyle.Exclamation, "OMR프로")
                        WriteErrorReport(Me.Text, ex)
                        ' Exit Sub leaves DialogResult unchanged, and the outer Finally still
                        ' closes the connection.
                        Exit Sub
                    End Try
                Else
                    ' A result of 0 or less stops here, before any answer row is written.
                    MsgBox("시험지 등록에 실패하였습니다.", MsgBoxStyle.Exclamation, "OMR프로")
                    Exit Sub
                End If

            Catch ex As Exception
                ' Exceptions from Open, the parameter setup or the sheet save land here and are
                ' only logged, with no message box.
                WriteErrorReport(Me.Text, ex)
            Finally
                ' Close runs on every path of the register branch, and does nothing if Open never
                ' succeeded.
                MssqlConncetion.Close()
                Cursor = Cursors.Default
            End Try

        End If
    End Sub
End Class
