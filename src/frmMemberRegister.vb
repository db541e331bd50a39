' A dialog that either adds a new member or edits an existing one, depending on whether a member
' code was passed to the constructor. On load it fills the group and sex combo boxes and, in edit
' mode, loads the stored values into the controls. The OK button checks the name, then takes the
' insert path (which first fetches a new code) or the update path. The form ends with
' DialogResult.OK only when a non-empty code comes back. Every database method uses the shared
' mssqlCommand and mssqlConncetion, opening the connection itself and closing it in Finally.
Imports NControlLibrary3

Public Class frmMemberRegister
    ''' <summary>
    ''' An empty value means add mode and a non-empty value means edit mode. After a successful
    ''' insert it holds the new code, so any later OK click would take the update path.
    ''' </summary>
    Private memberCode As String = String.Empty

    Public Sub New()
        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()

        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.

    End Sub

    ''' <summary>
    ''' Passing a code puts the form in edit mode, and Load then queries that member.
    ''' </summary>
    Public Sub New(ByVal inMemberCode As String)
        ' 디자이너에서 이 호출이 필요합니다.
        InitializeComponent()
        ' InitializeComponent() 호출 뒤에 초기화 코드를 추가하세요.
        memberCode = inMemberCode

    End Sub

    Private Sub frmMemberAdd_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' This item, with code "0", is added before the groups, so it is the first entry in the
        ' list.
        cboGroup.Items.Add(New CodeItems("전체 원생", "0"))
        AutoComboBox.SetAutoComboMemberGroup(cboGroup)

        DF.fnSetComboManTF(cboSex, False)

        ' Edit mode: the title changes, and the form is filled from the database.
        If memberCode.Length > 0 Then
            Me.Text = "원생 수정"
            Call MemberInfo()
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If txtMemberName.Text.Length = 0 Then
            MsgBox("원생 이름을 입력하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            txtMemberName.Focus()
            Return
        ElseIf memberCode.Length = 0 Then
            ' MemberRegiste returns an empty string on failure, so memberCode stays empty, the
            ' form stays open and it remains in add mode.
            memberCode = MemberRegiste(txtMemberName.Text, ucMemberMobile.fnGetNumberWithSymbol, cboSex.Text, DF.fnCodeCurrentCode(cboGroup), chkMobileWeb.Checked, txtMemo.Text)
            If memberCode.Length > 0 Then
                Call ShowMsg(txtMemberName.Text & " 원생이 등록되었습니다", 2)
                DialogResult = Windows.Forms.DialogResult.OK
            End If
        Else
            ' The update counts as successful only when the update procedure returns a non-empty
            ' scalar.
            If MemberModify(memberCode, txtMemberName.Text, ucMemberMobile.fnGetNumberWithSymbol, cboSex.Text, DF.fnCodeCurrentCode(cboGroup), chkMobileWeb.Checked, txtMemo.Text).Length > 0 Then
                Call ShowMsg(txtMemberName.Text & " 원생이 수정되었습니다.", 2)
                DialogResult = Windows.Forms.DialogResult.OK
            End If

        End If
    End Sub


    Private Sub MemberInfo()
        Try
            With mssqlCommand
                .CommandType = CommandType.StoredProcedure
                ' The database named by AdminCode qualifies the procedure name, and ".." selects
                ' that database's default schema.
                .CommandText = AdminCode & "..SP_MEMBER_SELECT_INFO"
                With .Parameters
                    .Clear()
                    .Add("@MemberCode", SqlDbType.VarChar).Value = memberCode
                End With
                mssqlConncetion.Open()
                sqlDataReader = .ExecuteReader()
                If sqlDataReader.HasRows Then
                    ' If several rows come back, the controls keep the values from the last row.
                    While sqlDataReader.Read()

                        txtMemberName.Text = sqlDataReader.Item("MemberName")
                        ucMemberMobile.SetNumber = sqlDataReader.Item("MemberMobile")
                        cboSex.Text = sqlDataReader.Item("MemberSex")
                        cboGroup.Text = sqlDataReader.Item("GroupName")
                        ' MobileTF is used as a Boolean, and a false value leaves the checkbox as
                        ' it was.
                        If sqlDataReader.Item("MobileTF") Then
                            chkMobileWeb.Checked = True
                        End If
                        txtMemo.Text = sqlDataReader.Item("Memo")

                    End While
                End If
                sqlDataReader.Close()
            End With

        Catch ex As Exception
            Call WriteErrorReport(Me.Text, ex)
        Finally
            mssqlConncetion.Close()
        End Try
    End Sub

    Private Function MemberRegiste(ByVal inMemberName As String, ByVal inMemberMobile As String, ByVal inMemberSex As String, ByVal inMemberGroup As String, ByVal isMobile As Boolean, ByVal inMemo As String) As String
        Dim vMemberCode As String = GetNewMemberCode()
        Try
            With mssqlCommand
                .CommandType = CommandType.StoredProcedure
                .CommandText = AdminCode & "..SP_MEMBER_INSERT"
                With .Parameters
                    .Clear()
                    .Add("@MemberCode", SqlDbType.VarChar).Value = vMemberCode
                    .Add("@MemberName", SqlDbType.VarChar).Value = inMemberName
                    .Add("@MemberMobile", SqlDbType.VarChar).Value = inMemberMobile
                    .Add("@MemberSex", SqlDbType.VarChar).Value = inMemberSex
                    ' The group code is converted with CInt, so the "0" item becomes 0. A
                    ' non-numeric code throws inside the Try, and the error is reported.
                    .Add("@MemberGroup", SqlDbType.VarChar).Value = CInt(inMemberGroup)
                    .Add("@MobileTF", SqlDbType.VarChar).Value = isMobile
                    .Add("@Memo", SqlDbType.VarChar).Value = inMemo
                End With
                mssqlConncetion.Open()
                .ExecuteNonQuery()
                ' The insert still runs with an empty code if fetching one failed, but only a
                ' non-empty code is written to the work log.
                If vMemberCode.Length > 0 Then
                    Call AddWorking(WorkingLogDiv.Insert, "원생 등록", inMemberName, vMemberCode)
                End If
            End With
        Catch ex As Exception
            Call WriteErrorReport(Me.Text, ex)
            ' Clearing the code is how btnOK_Click learns that the insert did not happen.
            vMemberCode = String.Empty
        Finally
            mssqlConncetion.Close()
        End Try
        Return vMemberCode
    End Function

    Private Function MemberModify(ByVal inMemberCode As String, ByVal inMemberName As String, ByVal inMemberMobile As String, ByVal inMemberSex As String, ByVal inMemberGroup As String, ByVal isMobile As Boolean, ByVal inMemo As String) As String

        Dim vMemberCode As String = String.Empty
        Try
            With mssqlCommand
                .CommandType = CommandType.StoredProcedure
                .CommandText = AdminCode & "..SP_MEMBER_UPDATE"
                With .Parameters
                    .Clear()
                    .Add("@MemberCode", SqlDbType.VarChar).Value = inMemberCode
                    .Add("@MemberName", SqlDbType.VarChar).Value = inMemberName
                    .Add("@MemberMobile", SqlDbType.VarChar).Value = inMemberMobile
                    .Add("@MemberSex", SqlDbType.VarChar).Value = inMemberSex
                    .Add("@MemberGroup", SqlDbType.VarChar).Value = CInt(inMemberGroup)
                    .Add("@MobileTF", SqlDbType.VarChar).Value = isMobile
                    .Add("@Memo", SqlDbType.VarChar).Value = inMemo
                End With
                mssqlConncetion.Open()
                ' An empty string is returned if an exception is raised anywhere in this Try,
                ' because vMemberCode starts empty.
                vMemberCode = .ExecuteScalar()
                If vMemberCode.Length > 0 Then
                    Call AddWorking(WorkingLogDiv.Update, "원생 수정", inMemberName, vMemberCode)
                End If
            End With
        Catch ex As Exception
            Call WriteErrorReport(Me.Text, ex)
        Finally
            mssqlConncetion.Close()
        End Try

        Return vMemberCode
    End Function

    Private Function GetNewMemberCode() As String
        Dim vMemberCode As String = String.Empty
        Try
            With mssqlCommand
                .CommandType = CommandType.StoredProcedure
                .CommandText = AdminCode & "..SP_MEMBER_SELECT_NEW_MEMBERCODE"
                .Parameters.Clear()
                mssqlConncetion.Open()

                ' The scalar is left-padded with zeros to five characters. For example, 42 becomes
                ' "00042", and values of five or more digits are unchanged.
                vMemberCode = .ExecuteScalar().ToString.PadLeft(5, "0"c)
            End With
        Catch ex As Exception
            ' On failure the empty default is returned, and MemberRegiste then inserts with an
            ' empty code.
            Call WriteErrorReport(Me.Text, ex)
        Finally
            mssqlConncetion.Close()
        End Try
        Return vMemberCode
    End Function
End Class
