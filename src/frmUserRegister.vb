''' <summary>
''' Runs a four-step sign-up wizard whose panels are switched by the stepNumber counter, then
''' provisions a new account when the counter reaches 5. The Next handler validates the current step
''' before advancing, and FormMoveProcess shows the matching panel or, at step 5, calls
''' CreateDataBase. The mobile identity check and the ID duplicate check record success only by
''' disabling their own buttons, and step 3 reads those Enabled flags before it lets the user
''' continue. Database work goes through the shared ProgramDataBase connection and command, so each
''' use sets the command type, text and parameters again and closes the connection in a Finally
''' block. Registration first creates a database named by a generated code, then calls a stored
''' procedure to store the account, and drops that database if the stored procedure fails.
''' </summary>
Public Class frmUserRegister
#Region " Program Variable "

    ''' <summary>
    ''' Current wizard step. 1 to 4 select a panel, and 5 starts provisioning; the Previous button
    ''' is hidden on step 1, so the value cannot drop below 1.
    ''' </summary>
    Private stepNumber As Integer = 1
    ''' <summary>
    ''' Point sizes for the two agreement text boxes, starting at 9 and clamped to the 6 to 20 range
    ''' by the size buttons.
    ''' </summary>
    Private agreementFontSize As Single = 9.0F
    Private personalFontSize As Single = 9.0F
    Private isUserCheck As Boolean = False
#End Region

#Region " Form Event "

    Private Sub frmUserRegister_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Shows the step 1 panel and hides the Previous button before the user sees the form.
        Me.FormMoveProcess()
    End Sub

#End Region

#Region " Control Event "

    Private Sub btnPrevStep_Click(sender As Object, e As EventArgs) Handles btnPrevStep.Click
        ' No validation is needed when going back. FormMoveProcess redraws the earlier panel with
        ' its inputs kept as they were.
        Me.stepNumber -= 1
        Me.FormMoveProcess()
    End Sub
    ''' <summary>
    ''' Validates only the fields of the current step. Any failure shows a message and exits without
    ''' changing stepNumber, so the same panel stays on screen.
    ''' </summary>
    Private Sub btnNextStep_Click(sender As Object, e As EventArgs) Handles btnNextStep.Click
        Try
            Select Case Me.stepNumber
                Case 1
                    If Me.chkAgreement.Checked = False Then
                        MsgBox("이용자 약관에 동의하여야 합니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.chkAgreement.Focus()
                        Exit Sub
                    End If
                Case 2
                    If Me.chkPersonal.Checked = False Then
                        MsgBox("개인정보 정책에 동의하여야 합니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.chkPersonal.Focus()
                        Exit Sub
                    End If
                Case 3
                    ' A still-enabled button means that step has not succeeded, because
                    ' btnMobileAuth_Click and btnDuplicate_Click disable their buttons only on
                    ' success.
                    If Me.btnMobileAuth.Enabled = True Then
                        MsgBox("사용자 본인확인을 해주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Exit Sub
                    End If
                    If Me.btnDuplicate.Enabled = True Then
                        MsgBox("아이디 중복확인을 해주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Exit Sub
                    End If
                    ' For the ID "demoadmin", all password, mobile and email checks are skipped
                    ' and the step advances once both buttons are disabled.
                    If Me.txtUserID.Text <> "demoadmin" Then
                        If Me.txtUserPwd.Text.Length < 10 Then
                            MsgBox("비밀번호를 10자 이상 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                            Me.txtUserPwd.Focus()
                            Exit Sub
                        End If
                        ' Length alone is not enough: the password-level control must also report
                        ' that its composition rule is met.
                        If Me.ucPasswordLevel.PasswordLevelCheck = False Then
                            MsgBox("비밀번호는 영문 대소문자/숫자/특수문자" & vbCrLf & "세 가지 이상 조합으로 10자리 이상 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                            Me.txtUserPwd.Focus()
                            Exit Sub
                        End If
                        ' String.Compare with no options is case-sensitive, so "Abc" and "abc"
                        ' count as different. On a mismatch both boxes are cleared so the user
                        ' re-enters the pair.
                        If String.Compare(Me.txtUserPwd.Text, Me.txtUserPwd2.Text) <> 0 Then
                            MsgBox("두개의 비밀번호가 일치하지 않습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                            Me.txtUserPwd.Text = ""
                            Me.txtUserPwd2.Text = ""
                            Me.txtUserPwd.Focus()
                            Exit Sub
                        End If
                        If Me.txtMobile.SetNumber.Length = 0 Then
                            MsgBox("휴대전화 번호를 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                            Me.txtMobile.Focus()
                            Exit Sub
                        End If
                        If Me.txtEmail.fnSetEmailAddress.Length = 0 Then
                            MsgBox("이메일 주소를 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                            Me.txtEmail.Focus()
                            Exit Sub
                        End If
                    End If
                Case 4
                    Dim strBusiness As Integer = 0
                    If Me.txtCompanyTitle.Text.Length = 0 Then
                        MsgBox("상호를 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.txtCompanyTitle.Focus()
                        Exit Sub
                    End If
                    If Me.txtCompanyName.Text.Length = 0 Then
                        MsgBox("대표자 이름을 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.txtCompanyName.Focus()
                        Exit Sub
                    End If
                    ' Only the total length of the three business-number parts is checked. A 3+2+5
                    ' split gives 10 and passes, but so does any other split that adds up to 10.
                    strBusiness = Me.txtBusiness1.TextLength + Me.txtBusiness2.TextLength + Me.txtBusiness3.TextLength
                    If strBusiness <> 10 Then
                        MsgBox("사업자번호(10자)를 정확하게 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.txtBusiness1.Focus()
                        Exit Sub
                    End If
                    If Me.txtCompanyCondition.Text.Length = 0 Then
                        MsgBox("업태를 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.txtCompanyCondition.Focus()
                        Exit Sub
                    End If
                    If Me.txtCompanyItem.Text.Length = 0 Then
                        MsgBox("종목을 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.txtCompanyItem.Focus()
                        Exit Sub
                    End If
                    ' The first address line is filled by the address-search page, so focus goes
                    ' to the search button rather than the text box.
                    If Me.txtCompanyAddress01.Text.Length = 0 Then
                        MsgBox("주소를 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Me.btnSearchZip.Focus()
                        Exit Sub
                    End If
            End Select

            ' Reached only when every check for the current step passed. Moving from step 4 to 5
            ' makes FormMoveProcess start the registration.
            Me.stepNumber += 1
            Me.FormMoveProcess()
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    Private Sub btnMobileAuth_Click(sender As Object, e As EventArgs) Handles btnMobileAuth.Click
        Try
            If Me.txtName.Text.Length = 0 Then
                MsgBox("이름을 입력하여 주세요.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "OMR프로")
                Me.txtName.Focus()
                Exit Sub
            End If

            ' A fresh GUID becomes the certificate number for each attempt, and the timestamp is
            ' formatted as yyyyMMddHHmmss.
            Dim URL As String = String.Empty
            Dim sid As Guid = System.Guid.NewGuid()
            Dim phone As String = String.Empty
            URL = "http://www.omrservice.example/VelsazaService/kmc/kmcis_web_accreditation.asp?&cpid=YOUR_CP_ID&cpid=YOUR_CP_ID&urlCode=001005&certNum=" + sid.ToString + "&date=" + Now.ToString("yyyyMMddHHmmss") + "&tr_url=http://www.omrservice.example/VelsazaService/kmc/kmcis_web_result.asp&certMet=M"

            Dim wbAuth As New frmUserAuthority(URL)
            ' Success requires both an OK dialog result and a result string of exactly "Y".
            ' Cancelling the dialog shows no message at all.
            If wbAuth.ShowDialog = Windows.Forms.DialogResult.OK Then
                phone = wbAuth.GetReuslt
                If phone = "Y" Then
                    MsgBox("본인확인이 완료되었습니다.", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, "OMR프로")
                    ' Locking the name and disabling the button is the only record of a verified
                    ' identity, and step 3 reads the button's Enabled state.
                    Me.txtName.Enabled = False
                    Me.btnMobileAuth.Enabled = False
                Else
                    MsgBox("본인확인에 실패하였습니다.", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, "알림이벨")
                End If
            End If
            ' A form shown with ShowDialog is not disposed when it closes, so it is released here
            ' explicitly.
            wbAuth.Dispose()
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    Private Sub btnDuplicate_Click(sender As Object, e As EventArgs) Handles btnDuplicate.Click
        Try
            ' The ID "demoadmin" bypasses format validation but still goes through the server
            ' duplicate query below.
            If Me.txtUserID.Text <> "demoadmin" Then
                If Me.txtUserID.Text.Trim.Length = 0 Then
                    MsgBox("사용자 아이디를 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                    Me.txtUserID.Focus()
                    Exit Sub
                End If
                ' The length check comes first, so the Substring(0, 1) below always has at least
                ' six characters to read from.
                If Me.txtUserID.Text.Length < 6 Or Me.txtUserID.Text.Length > 15 Then
                    MsgBox("아이디는 6자 이상 15자 이하로 입력하여야 합니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                    Me.txtUserID.Focus()
                    Exit Sub
                End If
                If IsNumeric(Me.txtUserID.Text.Substring(0, 1)) Or Me.txtUserID.Text.Substring(0, 1) = "_" Then
                    MsgBox("아이디의 첫글자는 영문으로 시작하여야 합니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                    Me.txtUserID.Focus()
                    Exit Sub
                End If

                If NControlLibrary3.DF.fnValidUserID(Me.txtUserID.Text) = False Then
                    MsgBox("아이디는 영문, 숫자, _(언더바)만 사용할 수 있습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                    Me.txtUserID.Focus()
                    Exit Sub
                End If
            End If
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try

        ' This block runs after validation passes. Exit Sub inside the first Try ends the method
        ' before any database call.
        Try
            Dim intValue As Integer = 0
            ProgramDataBase.MssqlConncetion.Open()
            ProgramDataBase.MssqlCommand.CommandType = System.Data.CommandType.StoredProcedure
            ProgramDataBase.MssqlCommand.CommandText = "PJ_OMR_SERVER..SP_COMPANY_DUPLICHECK"
            With ProgramDataBase.MssqlCommand.Parameters
                ' The command object is shared, so parameters left over from an earlier call must
                ' be removed before the ID parameter is added.
                .Clear()
                .Add("@UserID", SqlDbType.VarChar).Value = Me.txtUserID.Text
            End With
            intValue = ProgramDataBase.MssqlCommand.ExecuteScalar
            ' A scalar of 1 means the ID is taken, and any other value is treated as available.
            If intValue = 1 Then
                MsgBox(Me.txtUserID.Text & "는(은) 이미 사용중인 아이디입니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                Me.txtUserID.Text = String.Empty
                Me.txtUserID.Focus()
            Else
                MsgBox(Me.txtUserID.Text & "는(은) 사용 가능한 아이디입니다..", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "OMR프로")
                ' Disabling the box and button freezes the ID that was checked. This disabled
                ' button is the flag step 3 tests.
                Me.txtUserID.Enabled = False
                Me.btnDuplicate.Enabled = False
                Me.txtUserPwd.Focus()
            End If
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        Finally
            ' Closes the shared connection on success, failure and the early return alike.
            ProgramDataBase.MssqlConncetion.Close()
        End Try
    End Sub
    Private Sub btnSearchZip_Click(sender As Object, e As EventArgs) Handles btnSearchZip.Click
        Try
            ' Sends the embedded browser to the address-search page. The result comes back later
            ' through DocumentCompleted.
            Me.wbZipSearch.ObjectForScripting = True
            Me.wbZipSearch.Url = New Uri("http://www.omrservice.example/VelsazaService/Service/DaumAddress.asp")
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    Private Sub wbZipSearch_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles wbZipSearch.DocumentCompleted
        Try
            ' DocumentCompleted fires for every page load, so the address is read only when the
            ' browser reaches the finishing page.
            If Me.wbZipSearch.Document.Url.AbsolutePath = "/VelsazaService/Service/DaumAddressEnd.asp" Then
                Dim vwDocument As HtmlDocument = Me.wbZipSearch.Document
                ' The chosen address is taken from the value attribute of the page element with id
                ' "Address". The detail line is left for the user to type.
                Me.txtCompanyAddress01.Text = vwDocument.GetElementById("Address").GetAttribute("value")
                Me.txtCompanyAddress02.Focus()
            End If
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    Private Sub btnAgreementSizeDown_Click(sender As Object, e As EventArgs) Handles btnAgreementSizeDown.Click
        Me.agreementFontSize -= 1.0F
        ' Starting from 9, three clicks reach the minimum of 6. Further clicks keep it at 6 but
        ' still rebuild the font.
        If Me.agreementFontSize < 6.0F Then Me.agreementFontSize = 6.0F
        Me.txtAgreement.Font = New Font("굴림", Me.agreementFontSize)
    End Sub
    Private Sub btnAgreementSizeUp_Click(sender As Object, e As EventArgs) Handles btnAgreementSizeUp.Click
        Me.agreementFontSize += 1.0F
        ' The maximum is 20. One more click from 20 goes to 21 and is pulled back to 20.
        If Me.agreementFontSize > 20.0F Then Me.agreementFontSize = 20.0F
        Me.txtAgreement.Font = New Font("굴림", Me.agreementFontSize)
    End Sub
    Private Sub btnPersonalSizeDown_Click(sender As Object, e As EventArgs) Handles btnPersonalSizeDown.Click
        Me.personalFontSize -= 1.0F
        If Me.personalFontSize < 6.0F Then Me.personalFontSize = 6.0F
        Me.txtPersonalData.Font = New Font("굴림", Me.personalFontSize)
    End Sub
    Private Sub btnPersonalSizeUp_Click(sender As Object, e As EventArgs) Handles btnPersonalSizeUp.Click
        Me.personalFontSize += 1.0F
        If Me.personalFontSize > 20.0F Then Me.personalFontSize = 20.0F
        Me.txtPersonalData.Font = New Font("굴림", Me.personalFontSize)
    End Sub
#End Region

#Region " Program Method "

    Private Sub FormMoveProcess()
        Try
            ' Every panel is hidden first, so exactly one step panel is visible after the Select,
            ' or none at step 5.
            Me.pnlRegStep1.Visible = False
            Me.pnlRegStep2.Visible = False
            Me.pnlRegStep3.Visible = False
            Me.pnlRegStep4.Visible = False

            Select Case Me.stepNumber
                Case 1
                    Me.btnPrevStep.Visible = False
                    Me.pnlRegStep1.Visible = True
                Case 2
                    ' The Previous button is set only at steps 1 and 2. Steps 3 and 4 keep the
                    ' visibility that step 2 gave it.
                    Me.btnPrevStep.Visible = True
                    Me.pnlRegStep2.Visible = True
                Case 3
                    Me.pnlRegStep3.Visible = True
                    ' Resets the caption when going back from step 4, which had changed it to the
                    ' finish label.
                    Me.btnNextStep.Text = "다음 ▶"
                Case 4
                    Me.pnlRegStep4.Visible = True
                    Me.btnNextStep.Text = "완료"
                Case 5
                    ' Step 5 shows no panel. The registration result is reported through the
                    ' form's DialogResult.
                    Call Me.CreateDataBase()
            End Select

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try

    End Sub

    ''' <summary>
    ''' Builds an account code, creates a database named after it, then registers the account and
    ''' company through a stored procedure. If that procedure fails, the new database is dropped so
    ''' no orphan is left.
    ''' </summary>
    Private Sub CreateDataBase()
        Dim strValue As String = String.Empty
        Dim randomClass As New Random

        Try
            ' The code is "OMR" plus the year's last two digits, the first three letters of the ID
            ' in upper case, a two-digit day and a two-digit random number. With ID "abcdef", day
            ' 7 and random 5, the result is "OMR" + YY + "ABC07" + "05", 12 characters long.
            strValue = "OMR"
            strValue += Microsoft.VisualBasic.Right(Now.Year.ToString, 2)
            strValue += Me.txtUserID.Text.Substring(0, 3).ToUpper
            strValue += Now.Day.ToString.PadLeft(2, "0")
            ' Random.Next excludes its upper bound, so the suffix ranges from 00 to 98.
            strValue += randomClass.Next(0, 99).ToString.PadLeft(2, "0")
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try

        Try
            Me.Cursor = Cursors.WaitCursor
            ProgramDataBase.MssqlConncetion.Open()

            Try
                ProgramDataBase.MssqlCommand.CommandType = CommandType.Text
                ' Doubling any "]" keeps the name valid inside the bracketed identifier.
                ProgramDataBase.MssqlCommand.CommandText = "CREATE DATABASE [" + strValue.Replace("]", "]]") + "]"
                ProgramDataBase.MssqlCommand.ExecuteNonQuery()

            Catch ex As Exception
                ProgramMethod.WriteErrorReport(Me.Text, ex)
                MsgBox("회원가입에 실패하였습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                Me.DialogResult = Windows.Forms.DialogResult.No
                ' Exit Sub still runs the outer Finally, which restores the cursor and closes the
                ' connection. Setting DialogResult closes the dialog and reports No to the caller.
                Exit Sub
            End Try

            Try
                ProgramDataBase.MssqlCommand.CommandType = CommandType.StoredProcedure
                ProgramDataBase.MssqlCommand.CommandText = "PJ_OMR_SERVER..SP_COMPNAY_CREATE"
                With ProgramDataBase.MssqlCommand.Parameters
                    .Clear()
                    .Add("@AdminCode", SqlDbType.VarChar).Value = strValue
                    .Add("@UserId", SqlDbType.VarChar).Value = Me.txtUserID.Text
                    ' The password is sent as two hashes from two helpers; the plain text is not
                    ' passed as a parameter.
                    .Add("@UserPwd_MD5", SqlDbType.VarChar).Value = NControlLibrary3.DF.fnReturnMD5(Me.txtUserPwd.Text)
                    .Add("@UserPwd_SHA256", SqlDbType.VarChar).Value = PasswordSHA256.EncryptSHA256(Me.txtUserPwd.Text)
                    .Add("@PwdHint", SqlDbType.VarChar).Value = String.Empty
                    .Add("@UserName", SqlDbType.VarChar).Value = Me.txtName.Text
                    .Add("@UserTel", SqlDbType.VarChar).Value = Me.txtTel.SetNumber
                    .Add("@UserMobile", SqlDbType.VarChar).Value = Me.txtMobile.SetNumber
                    .Add("@UserEmail", SqlDbType.VarChar).Value = Me.txtEmail.fnSetEmailAddress
                    .Add("@CompanyTitle", SqlDbType.VarChar).Value = Me.txtCompanyTitle.Text
                    ' Receives the Checked Boolean of the second corporation radio button,
                    ' declared as a VarChar parameter.
                    .Add("@CorporationTF", SqlDbType.VarChar).Value = Me.rdoCorporation2.Checked
                    .Add("@CompanyName", SqlDbType.VarChar).Value = Me.txtCompanyName.Text
                    ' The three business-number parts are joined with hyphens, for example "123",
                    ' "45" and "67890" become "123-45-67890".
                    .Add("@CompanyNumber", SqlDbType.VarChar).Value = Me.txtBusiness1.Text + "-" + Me.txtBusiness2.Text + "-" + Me.txtBusiness3.Text
                    .Add("@CompanyCondition", SqlDbType.VarChar).Value = Me.txtCompanyCondition.Text
                    .Add("@CompanyItem", SqlDbType.VarChar).Value = Me.txtCompanyItem.Text
                    .Add("@CompanyAddress1", SqlDbType.VarChar).Value = Me.txtCompanyAddress01.Text
                    .Add("@CompanyAddress2", SqlDbType.VarChar).Value = Me.txtCompanyAddress02.Text
                End With
                ProgramDataBase.MssqlCommand.ExecuteNonQuery()
                MsgBox("회원가입이 정상적으로 완료되었습니다.", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "OMR프로")
                Me.DialogResult = Windows.Forms.DialogResult.OK
            Catch ex As Exception
                ProgramMethod.WriteErrorReport(Me.Text, ex)
                Try
                    ProgramDataBase.MssqlCommand.CommandType = CommandType.Text
                    ' Clearing the parameters matters because the command still holds the
                    ' stored-procedure arguments, and the DROP is a plain text command.
                    ProgramDataBase.MssqlCommand.Parameters.Clear()
                    ProgramDataBase.MssqlCommand.CommandText = "DROP DATABASE [" + strValue.Replace("]", "]]") + "]"
                    ProgramDataBase.MssqlCommand.ExecuteNonQuery()
                Catch dropEx As Exception
                    ProgramMethod.WriteErrorReport(Me.Text, dropEx)
                End Try
                MsgBox("회원가입에 실패하였습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                Me.DialogResult = Windows.Forms.DialogResult.No
                Exit Sub
            End Try

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        Finally
            ' Restores the cursor and closes the shared connection on every exit path, including
            ' the early returns above.
            Me.Cursor = Cursors.Default
            ProgramDataBase.MssqlConncetion.Close()
        End Try

    End Sub

#End Region

End Class
