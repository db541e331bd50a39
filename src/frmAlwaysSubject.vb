' Dialog that adds a new subject or edits an existing one, depending on the index given to the
' constructor. On load, a positive index switches the title to edit mode and fills the name box
' and score checkbox from the select procedure. OK checks the name, then sends the index, name and
' score flag to one insert-or-update procedure. The dialog result is set to OK only when that
' procedure returns a positive number.
Imports System.Data.SqlClient

Public Class frmAlwaysSubject

    ''' <summary>
    ''' Zero, from the parameterless constructor, means a new subject. Any positive value means an
    ''' existing subject to load and edit.
    ''' </summary>
    Dim subjectIdx As Integer = 0

    Public Sub New()
        InitializeComponent()
    End Sub

    Public Sub New(ByVal inSubjectIdx As Integer)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        subjectIdx = inSubjectIdx

    End Sub

    Private Sub frmAlwaysSubject_Load(sender As Object, e As EventArgs) Handles Me.Load
        If subjectIdx > 0 Then
            Me.Text = "과목 수정"
            SubjectInfo()
        End If
    End Sub


    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim Result As Integer = 0
        ' Whitespace-only names are rejected here, but the untrimmed text is what gets saved.
        If txtSubjectName.Text.Trim.Length = 0 Then
            MsgBox("과목 명을 입력하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            txtSubjectName.Focus()
            Exit Sub
        End If

        Try

                MssqlCommand.CommandType = CommandType.StoredProcedure
                MssqlCommand.CommandText = AdminCode & "..SP_CALDATIA_SUBJECT_INSERT_UPDATE"

                With MssqlCommand.Parameters
                    .Clear()
                    .Add("@SubjectIdx", SqlDbType.Int).Value = subjectIdx
                    .Add("@SubjectName", SqlDbType.VarChar).Value = txtSubjectName.Text
                    .Add("@ScoreTF", SqlDbType.Bit).Value = chkScore.Checked
                End With

                MssqlConncetion.Open()
                Result = CInt(MssqlCommand.ExecuteScalar())
                ' A scalar of 0 or less is reported as an already registered subject, and the
                ' dialog result stays unset.
                If Result > 0 Then
                    If subjectIdx > 0 Then
                        ShowMsg("과목 수정이 완료되었습니다", 2)
                    Else
                        ShowMsg("과목 등록이 완료되었습니다", 2)
                    End If

                    Me.DialogResult = DialogResult.OK
                Else
                    MsgBox("이미 등록 된 과목입니다." & vbNewLine & "다른 과목을 입력하여 주세요", vbExclamation, "OMR프로")
                End If

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        Finally
            ' Closing in Finally releases the connection even when Open or ExecuteScalar throws.
            ProgramDataBase.MssqlConncetion.Close()
        End Try

    End Sub

    Private Sub SubjectInfo()
        Try
            Dim dtRow As DataRow
            Dim strQuery As String = AdminCode & "..SP_CALDATIA_SUBJECT_SELECT"
            Dim sqlParams(0) As SqlParameter

            sqlParams(0) = New SqlParameter("@SubjectIdx", subjectIdx)

            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(strQuery, sqlParams)

            If ProgramDataBase.DataTable.Rows.Count > 0 Then
                ' Each row overwrites both controls, so if several rows come back, the last one
                ' wins.
                For Each dtRow In ProgramDataBase.DataTable.Rows

                    txtSubjectName.Text = CStr(dtRow("SubjectName"))
                    chkScore.Checked = CBool(dtRow("ScoreTF"))

                Next
            End If

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

End Class
