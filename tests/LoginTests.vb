Imports System.IO
Imports OMR_PRO

Public Class LoginTests

    <Fact>
    Public Sub LoginWindowBringsBackTheSavedId()
        ' The saved ID is written before the form is built and shown, so the form's startup read
        ' of the settings sees it, and the ID-save box is expected to come up ticked with it.
        Global.OMR_PRO.My.Settings.LOGIN_SAVE_ID = "savedadmin"
        Using f As New frmLogin
            f.Show()
            Assert.Equal("savedadmin", f.txtUserID.Text)
            Assert.True(f.chkUserIdSaveTF.Checked)
        End Using
    End Sub

    <Fact>
    Public Sub SignUpMakesTheAcademyDatabaseAndLogsIn()
        Dim code = NewAcademy()
        ' NewAcademy returns the new academy's code; a schema named after it must exist, looked up
        ' in lower case because schema_name holds the name as the database stored it.
        Assert.Equal(1, Query("SELECT 1 FROM information_schema.schemata WHERE schema_name = '" & code.ToLower() & "'").Rows.Count)
        ' No part of the password is stored as it is typed.
        Assert.Equal("", Query("SELECT pwdhint FROM pj_omr_server.tb_company WHERE admincode = '" & code & "'").Rows(0)(0))
    End Sub

    <Fact>
    Public Sub DuplicateCheckRefusesATakenId()
        Dim id = NewUserId()
        Assert.Equal(DialogResult.OK, SignUp(id))
        Using f As New frmUserRegister
            f.Show()
            f.txtUserID.Text = id
            Click(f.btnDuplicate)
            ' A taken ID is named in the message, the ID box is emptied so another must be typed,
            ' and the check button stays enabled for the next try.
            Assert.Equal(id & "는(은) 이미 사용중인 아이디입니다.", LastMessage())
            Assert.Equal("", f.txtUserID.Text)
            Assert.True(f.btnDuplicate.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub LogInRefusesAWrongPasswordAndSavesTheTickedLogin()
        Dim id = NewUserId()
        Assert.Equal(DialogResult.OK, SignUp(id))
        Using f As New frmLogin
            f.Show()
            f.txtUserID.Text = id
            f.txtUserPwd.Text = "Wrong!pass1234"
            ' A wrong password leaves DialogResult short of OK, so the window stays open and the
            ' same form takes the correct attempt.
            Click(f.btnLogin)
            Assert.Equal("잘못된 로그인 아이디 또는 비밀번호입니다." & vbNewLine & "확인 후 다시 입력하여 주세요.", LastMessage())
            Assert.NotEqual(DialogResult.OK, f.DialogResult)
            f.txtUserPwd.Text = Password
            f.chkUserIdSaveTF.Checked = True
            f.chkUserPwdSaveTF.Checked = True
            Click(f.btnLogin)
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        ' Reload re-reads the settings from storage, so the next window can only show the ID and
        ' password if the ticked login really saved them.
        Global.OMR_PRO.My.Settings.Reload()
        Using f As New frmLogin
            f.Show()
            Assert.Equal(id, f.txtUserID.Text)
            Assert.Equal(Password, f.txtUserPwd.Text)
            ' Unticked, the saved login goes.
            f.chkUserIdSaveTF.Checked = False
            f.chkUserPwdSaveTF.Checked = False
            ' Logging in with both boxes unticked is what must remove the saved login; after the
            ' next reload the third window shows both fields empty.
            Click(f.btnLogin)
            Assert.Equal(DialogResult.OK, f.DialogResult)
        End Using
        Global.OMR_PRO.My.Settings.Reload()
        Using f As New frmLogin
            f.Show()
            Assert.Equal("", f.txtUserID.Text & f.txtUserPwd.Text)
        End Using
    End Sub

    <Fact>
    Public Sub LogInWritesTheSystemLog()
        Dim code = NewAcademy()
        Dim log = Query("SELECT loginuserid, loginprogram FROM pj_omr_server.tb_systemlog WHERE admincode = '" & code & "'")
        ' Exactly one log row is expected for the code, so the sign-up inside NewAcademy must
        ' leave a single login entry, made by the admin ID under the program's name.
        Assert.Equal(1, log.Rows.Count)
        Assert.Equal(PublicVars.AdminId, log.Rows(0)("loginuserid"))
        Assert.Equal("OMR프로", log.Rows(0)("loginprogram"))
    End Sub

    <Fact>
    Public Sub ExpiredAcademyIsRefusedAndShownTheUsageFee()
        Dim id = NewUserId()
        Assert.Equal(DialogResult.OK, SignUp(id))
        ' An end date two days past still logs in while three days past is refused, which fixes
        ' the cutoff between those two offsets.
        Query("UPDATE pj_omr_server.tb_company SET enddate = current_date - 2 WHERE userid = '" & id & "'")
        Assert.Equal(DialogResult.OK, LogIn(id))
        Query("UPDATE pj_omr_server.tb_company SET enddate = current_date - 3 WHERE userid = '" & id & "'")
        ' passes starts below zero so the final check proves the fee dialog really opened with its
        ' service list filled; the handler then cancels it.
        Dim passes = -1
        OnDialog(Of frmUsageFee)(Sub(f)
                                     passes = f.lvService.Items.Count
                                     f.DialogResult = DialogResult.Cancel
                                 End Sub)
        Assert.NotEqual(DialogResult.OK, LogIn(id))
        Assert.StartsWith("OMR프로 이용기간이 끝났습니다.", LastMessage())
        Assert.True(passes > 0)
    End Sub

    <Fact>
    Public Sub BankDepositRequestIsStoredUnconfirmedAndNoticesGoOut()
        Dim code = NewAcademy()
        Using f As New frmUsageFee
            f.Show()
            Assert.Equal(4, f.lvService.Items.Count)
            f.lvService.Items(0).Selected = True
            f.rdoPayDivOnline.Checked = True
            f.txtName.Text = "홍길동"
            OnDialog(Of frmTalnemexAccount)(Sub(a)
                                                ' The handler is registered before the OK click, so
                                                ' when the account dialog opens it picks the bank by
                                                ' its list text and confirms.
                                                a.lvBankList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = "신한은행").Selected = True
                                                Click(a.btnOK)
                                            End Sub)
            Click(f.btnOK)
        End Using
        Dim req = Query("SELECT paydiv, payamount, paybank, confirmtf FROM pj_omr_server.tb_usage_fee WHERE admincode = '" & code & "'")
        Assert.Equal(1, req.Rows.Count)
        ' Each field is compared as text, so the flag reads False: the request is stored but not
        ' confirmed.
        Assert.Equal({"C", "33000", "신한은행", "False"}, req.Rows(0).ItemArray.Select(Function(v) CStr(v)).ToArray())
        ' A reserved message goes out with its reserved time.
        Assert.True(ProgramMethod.SmsSendAdmin("010-1234-5678", "15000000", "예약", #1/2/2030 9:00:00 AM#))
        ' Each outbox line carries the academy code between tabs, so the filter keeps this
        ' academy's messages only: two deposit notices, then the reserved message, whose line
        ' starts with its time in yyyy-MM-dd HH:mm:ss form.
        Dim sms = File.ReadAllLines(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SmsOutbox.txt")) _
            .Where(Function(l) l.Contains(vbTab & code & vbTab)).ToArray()
        Assert.Equal(3, sms.Length)
        Assert.Contains("계좌:신한은행/", sms(0))
        Assert.Contains("입금자:홍길동 은행:신한은행", sms(1))
        Assert.StartsWith("2030-01-02 09:00:00" & vbTab, sms(2))
    End Sub

End Class
