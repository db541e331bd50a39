' A dialog that creates or edits one subject record through stored procedures. Constructing it
' with an index puts it in edit mode, so Load retitles the form and fills the fields from the
' select procedure. On OK, the inputs are validated and the code is checked for duplicates within
' the chosen exam type. Then the insert/update procedure runs, and a positive result closes the
' dialog with OK. Both write paths share the module-level MssqlCommand and MssqlConncetion and
' open and close the connection themselves, so their calls must run one after another, never
' nested.
Imports System.Data.SqlClient

Public Class frmRegularSubject

    '과목 테이블에 사용 될 변수 선언
    Dim subjectIdx As Integer = 0

    Public Sub New()

        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    Public Sub New(ByVal inSubjectIdx As Integer)
        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        subjectIdx = inSubjectIdx
    End Sub

    Private Sub frmRegularSubject_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Only a positive index loads existing data; the parameterless constructor leaves the form
        ' blank for a new entry.
        If subjectIdx > 0 Then
            Text = "과목 수정"

            Call SubjectInfo()
        End If
    End Sub

    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim enableTF As Integer = 0 '저장TF

        If txtSubjectName.Text.Trim.Length = 0 Then
            MsgBox("과목 명을 입력하여 주세요.", vbExclamation, "OMR프로")
            txtSubjectName.Focus()

            Exit Sub
        ElseIf txtCode.Text.Trim.Length = 0 Then
            MsgBox("코드를 입력하여 주세요.", vbExclamation, "OMR프로")
            txtCode.Focus()

            Exit Sub
        ElseIf CheckSubjectCode(txtCode.Text) Then '서로 다른 과목등록 가능 하지만 같은 과목에서는 다른 코드명 주어야 함
            MsgBox("이미 등록 된 코드입니다." & vbCrLf & "다른 코드를 입력하여 주세요", vbExclamation, "OMR프로")
            txtCode.Focus()

            Exit Sub
        End If

        Try
            Dim exampleType As Integer = 0 '경찰(일반공채), 경찰, 공무원

            ' The radio buttons map to 0, 1 and 2, the same mapping used by SubjectInfo and
            ' CheckSubjectCode; if none is checked, the value stays 0.
            If rdoType1.Checked = True Then
                exampleType = 0
            ElseIf rdoType2.Checked = True Then
                exampleType = 1
            ElseIf rdoType3.Checked = True Then
                exampleType = 2
            End If

            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_REGULAR_EXAMPLE_SUBJECT_INSERT_UPDATE"

            With MssqlCommand.Parameters
                .Clear()
                .Add("@SubjectIdx", SqlDbType.Int).Value = subjectIdx
                .Add("@SubjectName", SqlDbType.VarChar).Value = txtSubjectName.Text
                ' The code is padded to two characters, so "5" is saved as "05" while "123" stays
                ' unchanged, matching the value checked in CheckSubjectCode.
                .Add("@SubjectCode", SqlDbType.VarChar).Value = txtCode.Text.PadLeft(2, "0"c)
                .Add("@ExampleType", SqlDbType.Int).Value = exampleType
                .Add("@ScoreTF", SqlDbType.Bit).Value = chkScore.Checked

            End With

            MssqlConncetion.Open()

            enableTF = CInt(MssqlCommand.ExecuteScalar())

            ' A positive scalar means the row was saved; anything else is reported as a subject
            ' that is already registered.
            If enableTF > 0 Then
                If subjectIdx > 0 Then
                    ShowMsg("과목 수정이 완료되었습니다", 2)
                Else
                    ShowMsg("과목 등록이 완료되었습니다", 2)
                End If

                ' Setting DialogResult on a modal form closes it and hands OK back to the caller.
                Me.DialogResult = DialogResult.OK
            Else
                MsgBox("이미 등록 된 과목입니다." & vbCrLf & "다른 과목을 입력하여 주세요", vbExclamation, "OMR프로")
            End If

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)

        Finally
            ' The Finally block closes the shared connection even after an error, so the next
            ' command can open it again.
            MssqlConncetion.Close()
        End Try
    End Sub

    Private Sub SubjectInfo()
        Try
            Dim sql As String = AdminCode & "..SP_REGULAR_EXAMPLE_SUBJECT_SELECT"

            Dim procParams As SqlParameter() = New SqlParameter(0) {}

            procParams(0) = New SqlParameter("@SubjectIdx", subjectIdx)

            DataTable = GetExecProcSelect(sql, procParams)

            ' If several rows come back, each overwrites the fields in turn and the last one wins.
            If DataTable.Rows.Count > 0 Then
                For Each dr As DataRow In DataTable.Rows
                    txtSubjectName.Text = CStr(dr("SubjectName")) '과목명
                    txtCode.Text = CStr(dr("SubjectCode")) '과목 코드
                    chkScore.Checked = CBool(dr("ScoreTF"))

                    ' An ExampleType other than 0, 1 or 2 leaves the radio buttons as they were.
                    Select Case CInt(dr("ExampleType"))
                        Case 0
                            rdoType1.Checked = True

                        Case 1
                            rdoType2.Checked = True

                        Case 2
                            rdoType3.Checked = True
                    End Select
                Next
            End If
        Catch ex As Exception
            WriteErrorReport(Text, ex)
        End Try
    End Sub

    Private Function CheckSubjectCode(ByVal subjectCode As String) As Boolean
        Dim enableTF As Boolean = False

        Dim exampleType As Integer = 0

        If rdoType1.Checked = True Then
            exampleType = 0
        ElseIf rdoType2.Checked = True Then
            exampleType = 1
        ElseIf rdoType3.Checked = True Then
            exampleType = 2
        End If

        Try
            MssqlCommand.CommandType = CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & "..SP_REGULAR_EXAMPLE_SUBJECT_CODE_CHECK"

            With MssqlCommand.Parameters
                .Clear()
                .Add("@SubjectIdx", SqlDbType.Int).Value = subjectIdx
                .Add("@SubjectCode", SqlDbType.VarChar).Value = txtCode.Text.PadLeft(2, "0"c)
                .Add("@ExampleType", SqlDbType.Int).Value = exampleType

            End With

            MssqlConncetion.Open()

            ' Any returned value, even 0 or DBNull, counts as the code already being taken; only
            ' an empty result, which comes back as Nothing, means it is free.
            If IsNothing(MssqlCommand.ExecuteScalar) = True Then
                enableTF = False
            Else
                enableTF = True
            End If

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)

        Finally
            MssqlConncetion.Close()
        End Try

        Return enableTF
    End Function

End Class
