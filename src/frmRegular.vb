' A dialog for adding or editing one record with a name, a code and one of three example types,
' saved through stored procedures. A positive index passed to the constructor switches the form to
' edit mode, and Load fills the fields through RegularInfo. On OK, the name and code are checked
' first. CheckRegularCode then asks the database whether the code is already taken, and only after
' that is the insert or update run. Both database paths reuse the shared MssqlCommand and
' MssqlConncetion, clearing the parameters and closing the connection each time, so they must run
' one after another.
Imports System.Data.SqlClient
Imports NControlLibrary3.VistaControls

Public Class frmRegular
    ''' <summary>
    ''' A value of 0 means a new record; only a positive value triggers loading and the edit-mode
    ''' messages.
    ''' </summary>
    Dim regularIdx As Integer = 0

    Public Sub New()
        '디자이너 생성
        InitializeComponent()
    End Sub
    Public Sub New(ByVal inRegularIdx As Integer)
        '디자이너 생성
        InitializeComponent()
        regularIdx = inRegularIdx
    End Sub


    Private Sub frmRegular_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' With the parameterless constructor the index stays 0, so the fields start empty.
        If regularIdx > 0 Then
            Me.Text = "직렬 수정"
            RegularInfo()
        End If
    End Sub
    Private Sub btnOk_Click(sender As Object, e As EventArgs) Handles btnOk.Click
        Dim returnNum As Integer = 0
        If txtRegularName.Text.Trim.Length = 0 Then
            MsgBox("직렬 명을 입력하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            txtRegularName.Focus()
        ElseIf txtRegularCode.Text.Trim.Length = 0 Then
            MsgBox("코드를 입력하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            txtRegularCode.Focus()
        ElseIf CheckRegularCode(txtRegularCode.Text) = True Then
            MsgBox("이미 등록 된 코드입니다." & vbCrLf & "다른 코드를 입력하여 주세요", MsgBoxStyle.Exclamation, "OMR프로")
            txtRegularCode.Focus()
        Else
            Try
                ' The radio buttons map to 0, 1 and 2 in order; if none is checked, the type stays
                ' 0.
                Dim type As Integer = 0
                If rdoType1.Checked = True Then
                    type = 0
                ElseIf rdoType2.Checked = True Then
                    type = 1
                ElseIf rdoType3.Checked = True Then
                    type = 2
                End If

                MssqlCommand.CommandType = Data.CommandType.StoredProcedure
                MssqlCommand.CommandText = AdminCode & ".." & "SP_REGULAR_INSERT_UPDATE"
                With MssqlCommand.Parameters
                    .Clear()
                    .Add("@RegularIdx", SqlDbType.Int).Value = regularIdx
                    .Add("@RegularName", SqlDbType.VarChar).Value = Me.txtRegularName.Text
                    ' The code is padded to at least two characters, so "5" is stored as "05" and
                    ' "123" is left unchanged; CheckRegularCode pads the same way, so the check
                    ' and the save compare the same value.
                    .Add("@RegularCode", SqlDbType.VarChar).Value = Me.txtRegularCode.Text.PadLeft(2, "0"c)
                    .Add("@ExampleType", SqlDbType.Int).Value = type
                End With
                MssqlConncetion.Open()
                ' A result of 0 or less is reported as a duplicate and leaves DialogResult unset,
                ' so the dialog stays open.
                returnNum = CInt(MssqlCommand.ExecuteScalar())
                If returnNum > 0 Then
                    If regularIdx > 0 Then
                        ShowMsg("직렬 수정이 완료되었습니다", 2)
                    Else
                        ShowMsg("직렬 등록이 완료되었습니다", 2)
                    End If
                    Me.DialogResult = DialogResult.OK
                Else
                    MsgBox("이미 등록 된 직렬입니다." & vbCrLf & "다른 직렬을 입력하여 주세요", MsgBoxStyle.Exclamation, "OMR프로")
                End If

            Catch ex As Exception
                WriteErrorReport(Me.Text, ex)
            Finally
                ' Closing in Finally lets the next call open the shared connection again, because
                ' SqlConnection.Open throws on a connection that is already open.
                MssqlConncetion.Close()
            End Try
        End If
    End Sub

    Private Sub RegularInfo()

        Try
            Dim SQLText As String = AdminCode & ".." & "SP_REGULAR_SELECT"
            Dim param() As SqlParameter = {
                                         New SqlParameter("@RegularIdx", CObj(regularIdx))
                                         }
            DataTable = GetExecProcSelect(SQLText, param)

            If DataTable.Rows.Count > 0 Then
                ' If the procedure returns several rows, the last row's values are the ones left
                ' in the fields.
                For Each row2 As DataRow In DataTable.Rows
                    txtRegularName.Text = CStr(row2("RegularName"))
                    txtRegularCode.Text = CStr(row2("RegularCode"))
                    ' Types other than 0 to 2 leave the radio buttons as they were.
                    Select Case CInt(row2("ExampleType"))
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
            WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    Private Function CheckRegularCode(ByVal regularCode As String) As Boolean
        Dim returnValue As Boolean = False
        ' This uses the same radio-to-number mapping as btnOk_Click, so the code is checked
        ' against the type that will be saved.
        Dim exampleType As Integer = 0
        If rdoType1.Checked = True Then
            exampleType = 0
        ElseIf rdoType2.Checked = True Then
            exampleType = 1
        ElseIf rdoType3.Checked = True Then
            exampleType = 2
        End If

        Try

            MssqlCommand.CommandType = Data.CommandType.StoredProcedure
            MssqlCommand.CommandText = AdminCode & ".." & "SP_REGULAR_CODE_CHECK"
            With MssqlCommand.Parameters
                .Clear()
                .Add("@RegularIdx", SqlDbType.Int).Value = regularIdx
                .Add("@RegularCode", SqlDbType.VarChar).Value = txtRegularCode.Text.PadLeft(2, "0"c)
                .Add("@ExampleType", SqlDbType.Int).Value = exampleType
            End With
            MssqlConncetion.Open()
            ' ExecuteScalar gives Nothing only when no row comes back; any returned value,
            ' including DBNull, counts as a code already in use.
            If IsNothing(MssqlCommand.ExecuteScalar) = True Then
                returnValue = False
            Else
                returnValue = True
            End If

        Catch ex As Exception
            ' On an error this returns True, so the save in btnOk_Click does not go ahead.
            returnValue = True
            WriteErrorReport(Me.Text, ex)
        Finally
            MssqlConncetion.Close()
        End Try
        Return returnValue
    End Function

End Class
