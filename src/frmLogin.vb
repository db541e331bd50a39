Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports System.Text
Imports NControlLibrary3

Public Class frmLogin
    Private isLoginResult As Boolean = False

    '폼 이동.
    Private Declare Function SendMessage Lib "user32" Alias "SendMessageA" (ByVal hwnd As Int32, ByVal wMsg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Private Declare Function ReleaseCapture Lib "user32" Alias "ReleaseCapture" () As Long
    Private Const HTCAPTION As Integer = 2
    Private Const WM_NCLBUTTONDOWN As Integer = &HA1
    '-----------------------------------------------
    '로드.
    '-----------------------------------------------
    Private Sub frmLogin_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Pre-fills the login fields from user settings; an empty saved value leaves its box
        ' unchecked, matching UserLoginInfoSave, which writes an empty string when a box is
        ' unchecked.
        Try
            '버전.
            lblVersion.Text = "Ver. " & System.Windows.Forms.Application.ProductVersion

            txtUserID.Text = My.Settings.LOGIN_SAVE_ID
            ' The saved password is stored DPAPI-protected, so it is unprotected here before being
            ' shown.
            txtUserPwd.Text = UnprotectSavedPassword(My.Settings.LOGIN_SAVE_PWD)

            chkUserIdSaveTF.Checked = My.Settings.LOGIN_SAVE_ID.Length > 0
            chkUserPwdSaveTF.Checked = My.Settings.LOGIN_SAVE_PWD.Length > 0

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    '-----------------------------------------------
    '로그인 버튼 클릭 시 이벤트
    '-----------------------------------------------
    Private Sub btnLogin_Click(sender As Object, e As EventArgs) Handles btnLogin.Click
        ' The button only delegates, so any other trigger for login can call LoginProcess for the
        ' same checks.
        LoginProcess()
    End Sub
    '-----------------------------------------------
    '종료 버튼 클릭 시 이벤트
    '-----------------------------------------------
    Private Sub lblExit_Click(sender As Object, e As EventArgs) Handles lblExit.Click
        System.Windows.Forms.Application.Exit()
    End Sub
    '-----------------------------------------------
    '회원가입 버튼 클릭 시 이벤트
    '-----------------------------------------------
    Private Sub btnUserRegister_Click(sender As Object, e As EventArgs) Handles btnUserRegister.Click
        Try
            ' Shown modally and disposed by Using once closed; the login form itself stays open.
            Using inst As New frmUserRegister
                inst.ShowDialog()
            End Using
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    '-----------------------------------------------
    '조건 체크 할 것 체크 후 로그인 처리 함수로 전달.
    '-----------------------------------------------
    Private Sub LoginProcess()
        Try
            ' UserLogin must run first: it sets isLoginResult and fills PublicVars, which every
            ' branch below reads.
            UserLogin()

            If isLoginResult = True Then
                ' The account matching this literal id skips the usage-period check entirely.
                If PublicVars.AdminId = "masteradmin" Then
                    UserLoginInfoSave()

                    Call ProgramMethod.WritingSystemLog(PublicVars.AdminCode, PublicVars.AdminId)

                    ' Setting DialogResult closes the form when it was opened with ShowDialog;
                    ' only the successful branches set it.
                    Me.DialogResult = System.Windows.Forms.DialogResult.OK


                Else
                    ' Both dates are compared as yyyy-MM-dd strings, which sort in calendar order,
                    ' so login is allowed until two days after EndDate. For example, if EndDate
                    ' was two days before today, the strings are equal and login proceeds.
                    If Now.ToString("yyyy-MM-dd") <= PublicVars.AcademyEnddate.AddDays(2).ToString("yyyy-MM-dd") Then
                        Dim iDateDiff As Integer = 0
                        ' DateDiff returns EndDate minus now in whole days, so an EndDate already
                        ' passed gives a negative count; only -1 and -2 show a warning, and any
                        ' other value passes silently.
                        iDateDiff = DateDiff(DateInterval.Day, Now, PublicVars.AcademyEnddate)

                        Select Case iDateDiff
                            Case -1
                                Call MsgBox("이용제한까지 하루 남았습니다.", vbExclamation, "OMR프로")
                            Case -2
                                Call MsgBox("이용제한까지 이틀 남았습니다.", vbExclamation, "OMR프로")
                        End Select

                        ' Login details are saved and logged only after the period check passes;
                        ' the expired branch does neither.
                        UserLoginInfoSave()

                        Call ProgramMethod.WritingSystemLog(PublicVars.AdminCode, PublicVars.AdminId)

                        Me.DialogResult = System.Windows.Forms.DialogResult.OK
                    Else
                        Call MsgBox("OMR프로 이용기간이 끝났습니다." & vbNewLine &
                                    "이용료를 결제하여 주세요.", vbExclamation, "OMR프로")
                        ' In the expired branch DialogResult is left unset, so this form remains
                        ' open after the fee form closes.
                        Using ins As New frmUsageFee
                            ins.ShowDialog()
                        End Using
                    End If

                End If
            Else
                Call MsgBox("잘못된 로그인 아이디 또는 비밀번호입니다." & vbNewLine & "확인 후 다시 입력하여 주세요.", vbExclamation, "OMR프로")
                txtUserID.Focus()
                Exit Sub

            End If

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    '-----------------------------------------------
    '로그인 처리 함수.
    '-----------------------------------------------
    Private Sub UserLogin()
        Try
            Dim query As String = "SP_COMPANY_LOGIN"

            ' The array has three slots (indexes 0 to 2), one for each procedure parameter.
            Dim prams(2) As SqlParameter
            prams(0) = New SqlParameter("@UserID", txtUserID.Text)
            ' The password goes to the procedure in two derived forms, one from each helper, so
            ' the procedure receives both.
            prams(1) = New SqlParameter("@UserPwd_MD5", DF.fnReturnMD5(txtUserPwd.Text))
            prams(2) = New SqlParameter("@UserPwd_SHA256", PasswordSHA256.EncryptSHA256(txtUserPwd.Text))

            ' The result is kept in the shared ProgramDataBase.DataTable, replacing whatever it
            ' held before.
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(query, prams)

            If ProgramDataBase.DataTable.Rows.Count > 0 Then
                ' Every returned row overwrites the same PublicVars, so if several rows come back
                ' the last one wins.
                For Each r As DataRow In ProgramDataBase.DataTable.Rows
                    PublicVars.AdminCode = r("AdminCode")  '로그인한 관리자 코드 전역변수에 저장.
                    PublicVars.AdminId = r("UserID")
                    PublicVars.AdminMobileNumber = r("UserMobile")
                    PublicVars.MobileTF = r("MobileTF")
                    PublicVars.CompanyTitle = r("CompanyTitle")
                    PublicVars.AcademyEnddate = r("EndDate")
                Next
                '로그인 성공.
                isLoginResult = True
            Else
                '로그인 실패.
                isLoginResult = False
            End If

        Catch ex As Exception
            ' Any exception, such as a missing column or a value that cannot convert, counts as a
            ' failed login.
            isLoginResult = False
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
    '-----------------------------------------------
    '로그인 정보 저장
    '-----------------------------------------------
    Private Sub UserLoginInfoSave()
        Try
            ' Runs after a successful login, so the stored id and password are the ones that just
            ' logged in.
            If chkUserIdSaveTF.Checked = True Then
                My.Settings.LOGIN_SAVE_ID = txtUserID.Text
            Else
                My.Settings.LOGIN_SAVE_ID = ""
            End If
            If chkUserPwdSaveTF.Checked = True Then
                My.Settings.LOGIN_SAVE_PWD = ProtectSavedPassword(txtUserPwd.Text)
            Else
                My.Settings.LOGIN_SAVE_PWD = ""
            End If
            ' Save persists the settings so frmLogin_Load can read them on the next start.
            My.Settings.Save()
        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    Private Shared Function ProtectSavedPassword(ByVal plain As String) As String
        ' Empty input is returned as is, so an unchecked box keeps storing an empty string instead
        ' of protected bytes.
        If String.IsNullOrEmpty(plain) Then Return plain
        ' CurrentUser scope ties the protected bytes to the Windows user account; the result is
        ' Base64-encoded so it fits a string setting.
        Dim data As Byte() = ProtectedData.Protect(Encoding.UTF8.GetBytes(plain), Nothing, DataProtectionScope.CurrentUser)
        Return Convert.ToBase64String(data)
    End Function

    Private Shared Function UnprotectSavedPassword(ByVal stored As String) As String
        If String.IsNullOrEmpty(stored) Then Return stored
        Try
            ' Reverses ProtectSavedPassword: decode Base64, then unprotect under the same user
            ' scope.
            Dim data As Byte() = ProtectedData.Unprotect(Convert.FromBase64String(stored), Nothing, DataProtectionScope.CurrentUser)
            Return Encoding.UTF8.GetString(data)
        Catch ex As FormatException
            ' A stored value that is not valid Base64 is handed back unchanged instead of failing
            ' the form load.
            Return stored
        Catch ex As CryptographicException
            ' Bytes that cannot be unprotected for this Windows user are also returned unchanged.
            Return stored
        End Try
    End Function
    '------------------------------------------------
    ' 폼 이동
    '------------------------------------------------ 
    Private Sub pnlMoveForm_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles pnlMoveForm.MouseDown
        ' Releasing the mouse capture and then sending WM_NCLBUTTONDOWN with HTCAPTION makes
        ' Windows treat the press as a title-bar drag, so this panel moves the whole form. Because
        ' SendMessage waits for the drag to finish, the code below runs on the dropped position.
        ReleaseCapture()
        Call SendMessage(Me.Handle.ToInt32, WM_NCLBUTTONDOWN, HTCAPTION, 0)

        '폼의 위치를 변경시킨다.
        '폼의 위치 변경 후 바탕화면을 벗어낫는지 체크.
        Dim iTempX As Integer = Me.Location.X
        Dim iTempY As Integer = Me.Location.Y

        Dim iChangeX As Integer = Me.Location.X
        Dim iChangeY As Integer = Me.Location.Y

        ' Snaps each edge that lands within 30 pixels of a screen's working-area edge. For
        ' example, on a working area starting at X 0 and 1920 wide, a 400-wide form dropped at X
        ' 1500 has its right edge at 1900, which is within 1890 to 1950, so X becomes 1520. Later
        ' screens in the loop can override earlier ones.
        For Each sc As System.Windows.Forms.Screen In System.Windows.Forms.Screen.AllScreens
            '모니터 밖.
            If Me.Location.X > sc.WorkingArea.X - 30 And Me.Location.X < sc.WorkingArea.X + 30 Then
                iChangeX = sc.WorkingArea.X
            End If
            If Me.Location.Y > sc.WorkingArea.Y - 30 And Me.Location.Y < sc.WorkingArea.Y + 30 Then
                iChangeY = sc.WorkingArea.Y
            End If

            '모니터 밖.
            If Me.Location.X + Me.Size.Width > sc.WorkingArea.X + sc.WorkingArea.Width - 30 And Me.Location.X + Me.Size.Width < sc.WorkingArea.X + sc.WorkingArea.Width + 30 Then
                iChangeX = sc.WorkingArea.X + sc.WorkingArea.Width - Me.Size.Width
            End If
            If Me.Location.Y + Me.Size.Height > sc.WorkingArea.Y + sc.WorkingArea.Height - 30 And Me.Location.Y + Me.Size.Height < sc.WorkingArea.Y + sc.WorkingArea.Height + 30 Then
                iChangeY = sc.WorkingArea.Y + sc.WorkingArea.Height - Me.Size.Height
            End If
        Next

        '위치가 변경되었을 경우.
        If iTempX <> iChangeX Or iTempY <> iChangeY Then
            Me.Location = New System.Drawing.Point(iChangeX, iChangeY)
        End If
    End Sub

End Class
