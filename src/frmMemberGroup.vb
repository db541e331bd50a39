' A dialog for adding or renaming a member group, backed by stored procedures addressed through
' the admin code's database. When it is built with a positive group index, load switches it to
' edit mode and fills the name box from the select procedure. OK sends that same index with the
' name to the insert/update procedure and closes with DialogResult OK when the returned value is
' above zero.
Imports System.Data.SqlClient
Public Class frmMemberGroup
    ''' <summary>
    ''' Zero means a new group, and any positive value is the group being edited; both procedures
    ''' receive this value.
    ''' </summary>
    Dim groupIdx As Integer = 0
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub New(ByVal inGroupIdx As Integer)
        InitializeComponent()
        groupIdx = inGroupIdx
    End Sub
    Private Sub frmMemberGroup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' A zero or negative index leaves the form in add mode with an empty name box.
        If groupIdx > 0 Then
            Me.Text = "원생그룹 수정"
            Call GroupInfo()
        End If
    End Sub
#Region " 버튼 클릭 "
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim AffectedRows As Integer = 0
        ' Whitespace-only names are rejected, but the untrimmed text is what gets sent.
        If txtGroupName.Text.Trim.Length = 0 Then
            MsgBox("그룹 명을 입력하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            txtGroupName.Focus()
            Exit Sub
        End If
        Try
            With ProgramDataBase.MssqlCommand
                .CommandType = CommandType.StoredProcedure
                .CommandText = PublicVars.AdminCode & ".." & "SP_MEMBER_GROUP_INSERT_UPDATE"
                With .Parameters
                    .Clear()
                    .Add("@GroupIdx", SqlDbType.Int).Value = groupIdx
                    .Add("@GroupName", SqlDbType.VarChar).Value = txtGroupName.Text
                End With
            End With
            ProgramDataBase.MssqlConncetion.Open()
            AffectedRows = CInt(ProgramDataBase.MssqlCommand.ExecuteScalar)
            ' The scalar is read as a count: above zero is success, while zero or below shows the
            ' duplicate-group message and keeps the dialog open.
            If AffectedRows > 0 Then
                If groupIdx > 0 Then
                    Call ProgramMethod.ShowMsg("그룹 수정이 완료되었습니다", 2)
                Else
                    Call ProgramMethod.ShowMsg("그룹 등록이 완료되었습니다", 2)
                End If
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Else
                MsgBox("이미 등록 된 그룹." & vbCrLf & "다른 그룹 입력하여 주세요", MsgBoxStyle.Exclamation, "OMR프로")
            End If
        Catch ex As Exception
            Call ProgramMethod.WriteErrorReport(Me.Text, ex)
        Finally
            ' Close runs even after an error, so the shared connection is not left open for the
            ' next command.
            ProgramDataBase.MssqlConncetion.Close()
        End Try
    End Sub
#End Region
#Region " 그룹 정보 "
    Private Sub GroupInfo()
        Dim sqlText As String = PublicVars.AdminCode & ".." & "SP_MEMBER_GROUP_SELECT"
        Dim ParamSqlParams() As SqlParameter = {New SqlParameter("@GroupIdx", groupIdx)}
        Try
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(sqlText, ParamSqlParams)
            If ProgramDataBase.DataTable.Rows.Count > 0 Then
                ' If several rows come back, the name from the last row wins.
                For Each dRow As DataRow In ProgramDataBase.DataTable.Rows
                    txtGroupName.Text = CStr(dRow.Item("GroupName"))
                Next
            End If
        Catch ex As Exception
            Call ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
#End Region
End Class
