' Helpers shared by the tests: message boxes and dialogs answered without a person, a fresh academy
' signed up and logged in through the program's own forms, and SQL run through the server stand-in.
Imports System.Data.SqlClient
Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Module TestKit
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of MsgBoxResult)
    Private ReadOnly dialogs As New List(Of KeyValuePair(Of Type, Action(Of Form)))
    Private ReadOnly handled As New HashSet(Of Form)
    Private watcher As Thread

    ''' <summary>Watches the open forms from a second thread and answers each modal one on its own thread.</summary>
    Private Sub EnsureWatcher()
        If watcher IsNot Nothing Then Return
        watcher = New Thread(AddressOf Watch) With {.IsBackground = True}
        watcher.Start()
    End Sub

    Private Sub Watch()
        Do
            Thread.Sleep(30)
            Try
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
                    If Not f.IsHandleCreated OrElse Not f.Visible Then Continue For
                    SyncLock dialogs
                        If handled.Contains(f) Then Continue For
                        If f.GetType().Name = "MessageBoxForm" Then
                            handled.Add(f)
                            f.BeginInvoke(New Action(Sub() AnswerMessage(f)))
                        Else
                            Dim i = dialogs.FindIndex(Function(d) d.Key.IsInstanceOfType(f))
                            If i >= 0 AndAlso f.Modal Then
                                Dim act = dialogs(i).Value
                                dialogs.RemoveAt(i)
                                handled.Add(f)
                                f.BeginInvoke(New Action(Sub() RunDialog(act, f)))
                            End If
                        End If
                    End SyncLock
                Next
            Catch ex As InvalidOperationException
            End Try
        Loop
    End Sub

    Private Sub AnswerMessage(f As Form)
        Dim text = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Where(Function(x) x.FieldType Is GetType(String)).Select(Function(x) CStr(x.GetValue(f))) _
            .Where(Function(s) s IsNot Nothing AndAlso s <> "OMR프로").OrderByDescending(Function(s) s.Length).FirstOrDefault()
        Dim answer As MsgBoxResult = MsgBoxResult.Yes
        SyncLock dialogs
            Messages.Add(text)
            If Answers.Count > 0 Then answer = Answers.Dequeue()
        End SyncLock
        Dim buttons = f.GetType().GetFields(BindingFlags.Instance Or BindingFlags.NonPublic) _
            .Where(Function(x) GetType(Button).IsAssignableFrom(x.FieldType)).Select(Function(x) TryCast(x.GetValue(f), Button)) _
            .Where(Function(b) b IsNot Nothing AndAlso b.Visible).ToList()
        Dim pick = buttons.FirstOrDefault(Function(b) b.DialogResult = CType(answer, DialogResult))
        If pick Is Nothing Then pick = buttons.FirstOrDefault(Function(b) b.DialogResult = DialogResult.OK)
        If pick IsNot Nothing Then pick.PerformClick() Else f.DialogResult = CType(answer, DialogResult)
    End Sub

    Private dialogFailure As Exception

    ''' <summary>Runs a dialog's action; a failing one closes the dialog, and the failure is thrown by the next Click.</summary>
    Private Sub RunDialog(act As Action(Of Form), f As Form)
        Try
            act(f)
        Catch ex As Exception
            dialogFailure = ex
            f.DialogResult = DialogResult.Abort
        End Try
    End Sub

    ''' <summary>When a modal form of type T opens, runs the action on it once.</summary>
    Public Sub OnDialog(Of T As Form)(action As Action(Of T))
        EnsureWatcher()
        SyncLock dialogs
            dialogs.Add(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(DirectCast(f, T))))
        End SyncLock
    End Sub

    ''' <summary>Drops the dialog actions that no dialog has taken.</summary>
    Public Sub ForgetDialogs()
        SyncLock dialogs
            dialogs.Clear()
        End SyncLock
    End Sub

    ''' <summary>The last message shown, or Nothing.</summary>
    Public Function LastMessage() As String
        EnsureWatcher()
        SyncLock dialogs
            Return Messages.LastOrDefault()
        End SyncLock
    End Function

    ''' <summary>Raises a button's Click as a user's click does (Button, ucMiniButton, ToolStripItem).</summary>
    Public Sub Click(target As Object)
        EnsureWatcher()
        If TypeOf target Is OMR_PRO.ucMiniButton Then target = DirectCast(target, OMR_PRO.ucMiniButton).btnMyButtons
        If TypeOf target Is ToolStripItem Then
            DirectCast(target, ToolStripItem).PerformClick()
        Else
            target.GetType().GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(target, {EventArgs.Empty})
        End If
        If dialogFailure IsNot Nothing Then
            Dim ex = dialogFailure
            dialogFailure = Nothing
            Throw New Exception("a dialog's check failed", ex)
        End If
    End Sub

    ''' <summary>Runs a SQL batch in the current academy's database through the server stand-in.</summary>
    Public Function Query(sql As String) As DataTable
        Dim dt As New DataTable
        Using conn As New SqlConnection(OMR_PRO.ProgramDataBase.ConnectionString().Replace("Initial Catalog=PJ_OMR_SERVER", "Initial Catalog=" & OMR_PRO.PublicVars.AdminCode))
            Using da As New SqlDataAdapter(sql, conn)
                da.Fill(dt)
            End Using
        End Using
        Return dt
    End Function

    Public Const Password As String = "Omr!pass1234"

    Private ReadOnly idLetters As New Random()

    ''' <summary>
    ''' A user ID no earlier run has taken. Its first three letters also make the AdminCode, beside the day and a number
    ''' under 99, so they are random letters to keep the academies made on one day apart.
    ''' </summary>
    Public Function NewUserId() As String
        Return String.Concat(Enumerable.Range(0, 3).Select(Function(i) ChrW(AscW("a"c) + idLetters.Next(26)))) & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>
    ''' Signs up through the sign-up wizard (behind its identity check, which needs a web browser) and returns the
    ''' wizard's result.
    ''' </summary>
    Public Function SignUp(userId As String) As DialogResult
        EnsureWatcher()
        Using f As New OMR_PRO.frmUserRegister
            f.Show()
            f.chkAgreement.Checked = True
            Click(f.btnNextStep)
            f.chkPersonal.Checked = True
            Click(f.btnNextStep)
            f.txtName.Text = "홍길동"
            f.btnMobileAuth.Enabled = False
            f.txtUserID.Text = userId
            Click(f.btnDuplicate)
            f.txtUserPwd.Text = Password
            f.txtUserPwd2.Text = Password
            f.txtMobile.SetNumber = "010-1234-5678"
            f.txtEmail.SetEmailAddress = userId & "@example.com"
            Click(f.btnNextStep)
            f.txtCompanyTitle.Text = "테스트학원"
            f.txtCompanyName.Text = "홍길동"
            f.txtBusiness1.Text = "123" : f.txtBusiness2.Text = "45" : f.txtBusiness3.Text = "67890"
            f.txtCompanyCondition.Text = "서비스"
            f.txtCompanyItem.Text = "교육"
            f.txtCompanyAddress01.Text = "서울시 중구"
            Click(f.btnNextStep)
            Return f.DialogResult
        End Using
    End Function

    ''' <summary>Logs in through the login window and returns its result.</summary>
    Public Function LogIn(userId As String, Optional password As String = TestKit.Password) As DialogResult
        EnsureWatcher()
        Using f As New OMR_PRO.frmLogin
            f.Show()
            f.txtUserID.Text = userId
            f.txtUserPwd.Text = password
            Click(f.btnLogin)
            Return f.DialogResult
        End Using
    End Function

    ''' <summary>The first value of a SQL batch's result, run as Query runs it.</summary>
    Public Function Scalar(sql As String) As Object
        Return Query(sql).Rows(0)(0)
    End Function

    ''' <summary>Shows a main window, runs the action on it, then closes it (hidden first, so it does not ask).</summary>
    Public Sub WithMain(action As Action(Of OMR_PRO.frmMain))
        Dim main As New OMR_PRO.frmMain
        main.Show()
        Try
            action(main)
        Finally
            main.Hide()
            main.Close()
            main.Dispose()
        End Try
    End Sub

    ''' <summary>Signs up a fresh academy and logs in with it; returns its AdminCode.</summary>
    Public Function NewAcademy() As String
        Dim id = NewUserId()
        Assert.Equal(DialogResult.OK, SignUp(id))
        Assert.Equal(DialogResult.OK, LogIn(id))
        Return OMR_PRO.PublicVars.AdminCode
    End Function
End Module
