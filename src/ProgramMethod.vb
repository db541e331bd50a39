' Shared helpers for error reporting, usage and login logging, MDI child handling, a pop-up
' message and SMS sending. Error details go to the library's fnErrorReport together with the
' AdminCode and AdminId from PublicVars. Most helpers here catch their own exceptions and pass
' them to WriteErrorReport, so callers see only a default return value. The database helpers each
' build their own connection from ProgramDataBase.
Imports System.Data.SqlClient
Imports NControlLibrary3.DF

Module ProgramMethod

#Region "프로그램에러리포트 함수"
    Public Sub WriteErrorReport(sender As String, ex As Exception)
        ' The shorter overloads fill in an empty memo and an ErrorIndex of 0.
        Call WriteErrorReport(sender, ex, "", 0)
    End Sub
    Public Sub WriteErrorReport(sender As String, ex As Exception, strEtcMemo As String)
        Call WriteErrorReport(sender, ex, strEtcMemo, 0)
    End Sub
    Public Sub WriteErrorReport(sender As String, ex As Exception, strEtcMemo As String, ErrorIndex As Integer)
        fnErrorReport(False,
                      "OMR_PRO",
                      Application.ProductName & " " & Application.ProductVersion,
                      sender,
                      ex.Message,
                      ex.StackTrace,
                      "[HelpLink] " & ex.HelpLink & vbNewLine &
                      "[Source] " & ex.Source & vbNewLine &
                      "[TargetSite] " & ex.TargetSite.ToString & vbNewLine &
                      "[AdminCode] " & PublicVars.AdminCode & vbNewLine &
                      "[UserID] " & PublicVars.AdminId & vbNewLine &
                      "[Memo] " & strEtcMemo & vbNewLine &
                      "[ErrorIndex] " & CStr(ErrorIndex))

    End Sub
#End Region
#Region "프로그램사용 시스템 로그 남기는 함수"
    Public Sub WritingSystemLog(AdminCode As String, UserID As String)

        Dim msconn As New SqlConnection(ProgramDataBase.ConnectionString)
        Dim cmd As SqlCommand = msconn.CreateCommand

        ' These start empty, so if reading them fails the insert below still runs with empty
        ' values.
        Dim ComputerName As String = String.Empty
        Dim LoginProgram As String = String.Empty
        Dim LoginVersion As String = String.Empty
        Try
            ComputerName = My.Computer.Name
            LoginProgram = Application.ProductName
            LoginVersion = Application.ProductVersion
        Catch ex As Exception
            Call WriteErrorReport("ProgramMethod:WritSystemLog01", ex)
        End Try

        Try
            msconn.Open()

            cmd.CommandType = CommandType.StoredProcedure
            ' This call names PJ_OMR_SERVER directly rather than the AdminCode prefix used by the
            ' other procedures.
            cmd.CommandText = "PJ_OMR_SERVER..SP_SYSTEMLOG_INSERT"
            With cmd.Parameters
                .Clear()
                .Add("@AdminCode", SqlDbType.VarChar).Value = AdminCode
                .Add("@LoginUserID", SqlDbType.VarChar).Value = UserID
                .Add("@LoginProgram", SqlDbType.VarChar).Value = LoginProgram
                .Add("@LoginVersion", SqlDbType.VarChar).Value = LoginVersion
                .Add("@ComputerIP", SqlDbType.VarChar).Value = fnGetIPAddress()
                .Add("@ComputerName", SqlDbType.VarChar).Value = ComputerName
            End With

            cmd.ExecuteNonQuery()

        Catch ex As Exception
            Call WriteErrorReport("ProgramMethod:WritSystemLog02", ex)
        Finally
            msconn.Close()
        End Try

    End Sub
#End Region

#Region "프로그램시작 폼 MdiChild 추가 함수 AddChildForm(mdiForm,childform)"

    Public Sub AddChildForm(mdiForm As Form, childForm As Form)

        ' Open children are matched by their caption (Text), not by their type.
        Dim formName As String = childForm.Text

        Try
            Dim result As Boolean

            result = FormActivation(mdiForm, formName)

            ' If a child with the same caption is already open, that child is activated instead,
            ' and this new form is never shown.
            If result = True Then

                childForm.MdiParent = mdiForm
                childForm.Show()
            End If
        Catch ex As Exception
            Call WriteErrorReport("ProgramMethod:AddChildForm", ex)
        End Try

    End Sub

    Public Function FormActivation(mdiForm As Form, formName As String) As Boolean
        ' Starts as True, so an exception before any match still lets AddChildForm show the new
        ' form.
        Dim functionReturnValue As Boolean = True

        Try
            Dim chkForm As Form

            For Each chkForm In mdiForm.MdiChildren

                If chkForm.Text = formName Then

                    ' Every child whose caption matches is activated, so the last match ends up
                    ' with focus.
                    chkForm.Activate()

                    functionReturnValue = False
                End If
            Next
        Catch ex As Exception
            Call WriteErrorReport("ProgramMethod:FormActivation", ex)
        End Try

        Return functionReturnValue
    End Function
#End Region

#Region "문구 메세지 출력"
    Public Sub ShowMsg(Message As String, CloseTime As Integer)
        ' MessageBox is a single shared instance in the library, so each call overwrites the
        ' previous close time and text.
        NControlLibrary3.DF.MessageBox.AutoClose = CloseTime
        NControlLibrary3.DF.MessageBox.MessageType = NControlLibrary3.frmMessageBox.MessageList.None
        NControlLibrary3.DF.MessageBox.txtMessage.Text = Message

        NControlLibrary3.DF.MessageBox.Update()
        NControlLibrary3.DF.MessageBox.Show()
    End Sub
#End Region

    Public Function AddWorking(inWorkDiv As WorkingLogDiv, inWork As String) As Integer
        ' The shorter overloads pass empty strings for the memo and the member code.
        Return AddWorking(inWorkDiv, inWork, "")
    End Function
    Public Function AddWorking(inWorkDiv As WorkingLogDiv, inWork As String, inWorkmemo As String) As Integer
        Return AddWorking(inWorkDiv, inWork, inWorkmemo, "")
    End Function
    Public Function AddWorking(inWorkDiv As WorkingLogDiv, inWork As String, inWorkmemo As String, inMemberCode As String) As Integer
        ' Stays 0 when inWork is blank or whitespace, when the procedure fails, or when it returns
        ' no value. CInt turns Nothing into 0.
        Dim result As Integer = 0
        Dim SendTF As Boolean = True

        Dim msconn As New SqlConnection(ProgramDataBase.ConnectionString)
        Dim cmd As SqlCommand = msconn.CreateCommand

        '체크
        If inWork.Trim.Length = 0 Then
            ' Nothing is sent to the database in that case.
            SendTF = False 'workmemo는 있든말든 상관없음.
        End If


        If SendTF = True Then
            Try
                cmd.CommandType = CommandType.StoredProcedure
                cmd.CommandText = PublicVars.AdminCode & "..SP_USERS_USAGE_INSERT"

                With cmd.Parameters
                    .Clear()
                    .Add("@UserID", SqlDbType.VarChar).Value = PublicVars.AdminId
                    .Add("@WorkDiv", SqlDbType.Char).Value = inWorkDiv
                    .Add("@UserWork", SqlDbType.VarChar).Value = inWork
                    .Add("@WorkMemo", SqlDbType.VarChar).Value = inWorkmemo
                    .Add("@MemberCode", SqlDbType.VarChar).Value = inMemberCode
                End With

                msconn.Open()
                result = CInt(cmd.ExecuteScalar())

            Catch ex As Exception
                Call WriteErrorReport("ProgramMethod:AddWorking", ex)
            Finally
                msconn.Close()
            End Try
        End If

        Return result
    End Function


    Public Enum WorkingLogDiv
        Show = 1
        Run = 2
        Insert = 3
        Update = 4
        Delete = 5
    End Enum

#Region "프로그램 발신문자메세지 전송함수"

    Public Function SmsSendAdmin(PhoneNumber As String, Message As String) As Boolean
        ' Uses a fixed callback number and the current time as the reserve date.
        Return SmsSendAdmin(PhoneNumber, "15000000", Message, Now())
    End Function
    Public Function SmsSendAdmin(PhoneNumber As String, CallBack As String, Message As String, ReserveDate As Date) As Boolean
        ' Builds its connection from SmsConnectionString, not ConnectionString, and hands it to
        ' the library's send function together with AdminCode.
        Dim msconn As New SqlConnection(ProgramDataBase.SmsConnectionString)
        Return fnSmsSend_Talnemex(msconn, PublicVars.AdminCode, PhoneNumber, CallBack, Message, ReserveDate)
    End Function
#End Region

End Module
