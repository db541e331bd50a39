' Shows the purchasable service plans, records a usage-fee payment request through a stored
' procedure, and then either opens a web payment page or sends bank-deposit SMS notices. On load,
' ProductList fills lvService, and each row's Tag holds the plan's Idx. Selecting a row copies
' that Idx into serviceIdx and fills the name and price boxes. btnOK_Click requires a selected
' plan and an applicant name. It maps the chosen radio button to a pay code, inserts the request,
' and uses the returned id for the follow-up step.
Imports NControlLibrary3.DF

Public Class frmUsageFee
    ''' <summary>
    ''' Holds the Idx of the selected plan. A value of 0 means nothing is selected, and btnOK_Click
    ''' refuses to continue in that case.
    ''' </summary>
    Private serviceIdx As Integer = 0
    ''' <summary>
    ''' Flips on every call to the radio handler, so that handler's body only runs on every other
    ''' CheckedChanged event.
    ''' </summary>
    Private isChange As Boolean = False

    Private Sub frmUsageFee_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ProductList()
    End Sub

    Private Sub ProductList()
        Try
            Me.Cursor = Cursors.WaitCursor

            Dim vQuery As String

            ' The stored procedure is named with its database prefix, so it resolves regardless of
            ' the connection's default database.
            vQuery = "PJ_OMR_SERVER..SP_SERVICE_FEE_SELECT"
            Dim mParm(1) As SqlClient.SqlParameter
            mParm(0) = New SqlClient.SqlParameter("@AdminCode", PublicVars.AdminCode)
            mParm(1) = New SqlClient.SqlParameter("@MobileTF", PublicVars.MobileTF)

            ' The result is stored in the shared ProgramDataBase.DataTable and then read back from
            ' there.
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(vQuery, mParm)

            lvService.BeginUpdate()
            lvService.Items.Clear()
            If ProgramDataBase.DataTable.Rows.Count > 0 Then
                For Each Row As DataRow In ProgramDataBase.DataTable.Rows
                    ' Column 0 shows the service name with image index 0. The following sub-items
                    ' become columns 1 (days) and 2 (fee).
                    With lvService.Items.Add(Row.Item("ServiceName"), 0)
                        .Tag = Row.Item("Idx")
                        .SubItems.Add(fnFormatComma(Row.Item("ServiceDay")) & "일")
                        .SubItems.Add(fnFormatComma(Row.Item("ServiceFee")))
                    End With
                Next
            End If

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        Finally
            ' EndUpdate sits in Finally so the list is repainted even when the query throws.
            lvService.EndUpdate()
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub lvService_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvService.SelectedIndexChanged
        ' Clearing the selection resets serviceIdx to 0, so OK cannot submit a stale plan.
        If lvService.SelectedItems.Count = 0 Then
            serviceIdx = 0
            txtServiceName.Text = String.Empty
            txtServicePrice.SetMoneyValue = "0"
        Else
            serviceIdx = lvService.SelectedItems(0).Tag
            txtServiceName.Text = lvService.SelectedItems(0).Text
            ' The price box is filled from the formatted fee text in column 2. Its MoneyValue
            ' later becomes the @PayAmount sent to the insert.
            txtServicePrice.SetMoneyValue = lvService.SelectedItems(0).SubItems(2).Text
        End If

    End Sub

    ''' <summary>
    ''' Switching between radio buttons raises CheckedChanged on both buttons. Because isChange
    ''' toggles on each call, the deposit warning is tested on only one of each pair of calls.
    ''' </summary>
    Private Sub rdoPayDivCredit_CheckedChanged(sender As Object, e As EventArgs) Handles rdoPayDivSelBank.CheckedChanged, rdoPayDivOnline.CheckedChanged, rdoPayDivCredit.CheckedChanged
        If isChange = False Then
            If rdoPayDivOnline.Checked = True Then  '무통장 입금은 업무시간 외에는 처리에 어려움이 있을 수 있습니다.
                MsgBox("무통장 입금은 업무시간 외에는 처리에 어려움이 있을 수 있습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
            End If
            isChange = True
        Else
            isChange = False
        End If
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim vBankName As String = String.Empty
        Dim vAccount As String = String.Empty
        Dim vPayDiv As String = String.Empty
        Dim vIns As Integer = 0
        Dim vPage As String = String.Empty

        If serviceIdx = 0 Then
            MsgBox("결제할 상품을 선택하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
            Return
        End If

        If txtName.Text.Length = 0 Then
            MsgBox("신청인 이름을 입력하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
            Exit Sub
        End If

        Try

            ' Each pay method maps to a one-letter @PayDiv code: credit card "A", real-time
            ' transfer "B", bank deposit "C". If the user declines the confirmation, the method
            ' exits before anything is written.
            If rdoPayDivCredit.Checked Then
                vPayDiv = "A"
                If MsgBox("신용카드 결제 페이지로 이동합니다." & ControlChars.NewLine &
                                       "결제 완료시 자동 충전 처리됩니다. 계속하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "OMR프로") = MsgBoxResult.No Then
                    Exit Sub
                End If
            ElseIf rdoPayDivSelBank.Checked Then
                vPayDiv = "B"
                If MsgBox("실시간 계좌이체 페이지로 이동합니다." & ControlChars.NewLine &
                          "결제 완료시 자동 충전 처리됩니다. 계속하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "OMR프로") = MsgBoxResult.No Then
                    Exit Sub
                End If

            ElseIf rdoPayDivOnline.Checked Then
                vPayDiv = "C"
                If MsgBox("무통장 입금은 입금 확인 후 결제가 완료됩니다." & ControlChars.NewLine &
                          "계속하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "OMR프로") = MsgBoxResult.No Then
                    Exit Sub
                End If

                ' For bank deposit, a dialog supplies the bank name and account. The bank name is
                ' sent as @PayBank, while the account appears only in the SMS text.
                Try
                    Dim vFrmAccount As frmTalnemexAccount
                    vFrmAccount = New frmTalnemexAccount
                    If vFrmAccount.ShowDialog = DialogResult.OK Then
                        vBankName = vFrmAccount.GetBankName
                        vAccount = vFrmAccount.GetAccount
                    Else
                        MsgBox("입금을 원하시는 계좌를 선택하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                        Exit Sub
                    End If

                Catch ex As Exception
                    ProgramMethod.WriteErrorReport(Me.Text, ex)
                End Try
            End If

            Try
                ' The connection and command are shared objects. Parameters are cleared before
                ' being added, and the connection is closed in Finally even if the insert fails.
                ProgramDataBase.MssqlConncetion.Open()
                ProgramDataBase.MssqlCommand.CommandType = CommandType.StoredProcedure
                ProgramDataBase.MssqlCommand.CommandText = "PJ_OMR_SERVER..SP_USAGE_FEE_INSERT"
                With ProgramDataBase.MssqlCommand.Parameters
                    .Clear()
                    .Add("@AdminCode", SqlDbType.VarChar).Value = PublicVars.AdminCode
                    .Add("@CompanyTitle", SqlDbType.VarChar).Value = PublicVars.CompanyTitle
                    .Add("@PayName", SqlDbType.VarChar).Value = txtName.Text
                    .Add("@PayDiv", SqlDbType.VarChar).Value = vPayDiv
                    .Add("@PayAmount", SqlDbType.Int).Value = txtServicePrice.MoneyValue
                    .Add("@PayBank", SqlDbType.VarChar).Value = vBankName
                End With

                ' The scalar result is taken as the new request's id. A value of 0 or less is
                ' treated as a failed insert.
                vIns = ProgramDataBase.MssqlCommand.ExecuteScalar

                If vIns > 0 Then
                    ' Card and transfer payments continue on a web page that receives AdminCode,
                    ' the new id as Idx, the pay code and BillDay=30.
                    If rdoPayDivCredit.Checked Or rdoPayDivSelBank.Checked Then
                        vPage = "http://www.payservice.example/PayService/PG_Omr/PayReq.asp?AdminCode=" & PublicVars.AdminCode & "&Idx=" & vIns & "&PayDiv=" & vPayDiv & "&BillDay=30"
                        fnViewWebPage(vPage)
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    Else

                        Dim msg1 As String = String.Empty
                        MsgBox("이용료 결제 신청이 완료되었습니다." & vbNewLine & "(7일이내 입금 미확인시 자동으로 신청 취소됩니다.)", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "OMR프로")
                        ' For deposits, the first SMS goes to the admin's mobile with the amount
                        ' and the account. The second goes to another fixed number with the
                        ' company, amount, payer name and bank.
                        msg1 = "[OMR프로] 이용료 입금안내 (금액:" & txtServicePrice.Text & "원,계좌:" & vBankName & "/" & vAccount & ")"
                        ProgramMethod.SmsSendAdmin(PublicVars.AdminMobileNumber, msg1)
                        msg1 = "[OMR프로] 학원:" & PublicVars.CompanyTitle & " 이용료:" & txtServicePrice.Text & " 입금자:" & txtName.Text & " 은행:" & vBankName
                        ProgramMethod.SmsSendAdmin(PublicVars.TalnemexMobileNumber, msg1)

                        ' The form closes with OK only after a successful insert. On failure, it
                        ' stays open.
                        Me.DialogResult = Windows.Forms.DialogResult.OK
                    End If

                Else
                    MsgBox("이용료 결제 신청에 오류가 발생하였습니다.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
                End If

            Catch ex As Exception
                ProgramMethod.WriteErrorReport(Me.Text, ex)
            Finally
                ProgramDataBase.MssqlConncetion.Close()
            End Try

        Catch ex As Exception
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub
End Class
