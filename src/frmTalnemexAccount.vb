' Shows a dialog listing deposit bank accounts read from a stored procedure on load, one list row
' per account with bank name, account number, owner and homepage columns. Selecting a row copies
' its first three columns into fields that the public getters return, so callers read them after
' the dialog closes with OK. The banking button opens the selected row's homepage column.
Option Explicit On
Imports System.Data.SqlClient
Imports OMR_PRO.ProgramDataBase
Imports OMR_PRO.ProgramMethod
Imports NControlLibrary3
Public Class frmTalnemexAccount


    ''' <summary>
    ''' These hold the current selection and are reset to empty when no row is selected; btnOK_Click
    ''' treats an empty bank name as no choice made.
    ''' </summary>
    Dim selectedBankName As String = String.Empty
    Dim selectedAccout As String = String.Empty
    Dim selectedBankOwner As String = String.Empty


    ''' <summary>
    ''' Returns an empty string if no row was selected.
    ''' </summary>
    Public Function GetBankName() As String

        GetBankName = selectedBankName

    End Function


    Public Function GetAccount() As String

        GetAccount = selectedAccout

    End Function


    Public Function GetBankOwner() As String

        GetBankOwner = selectedBankOwner

    End Function


    Private Sub frmTalnemexAccount_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim lvItem As ListViewItem

        Try

            Cursor = Cursors.WaitCursor

            MssqlConncetion.Open()

            MssqlCommand.CommandType = CommandType.StoredProcedure

            MssqlCommand.CommandText = "PJ_OMR_SERVER..SP_ACCOUNT_SELECT"
            ' The command object is shared, so old parameters are cleared before reuse; this
            ' procedure is called with none.
            MssqlCommand.Parameters.Clear()

            SqlDataReader = MssqlCommand.ExecuteReader

            If SqlDataReader.HasRows Then

                Do Until SqlDataReader.Read = False

                    ' The order of these columns fixes the SubItems indexes 0 to 3 used by the
                    ' selection and banking handlers. A null column makes CStr throw, which ends
                    ' loading with an error report.
                    lvItem = lvBankList.Items.Add(CStr(SqlDataReader.Item("BankName")), CInt(SqlDataReader.Item("ImageIndex")))

                    ' Without this, the account number sub-item would lose its own colours and
                    ' bold font to the row style.
                    lvItem.UseItemStyleForSubItems = False

                    lvItem.SubItems.Add(CStr(SqlDataReader.Item("AccountNumber")), Color.Black, Color.White, New Font("굴림", 12, FontStyle.Bold))

                    lvItem.SubItems.Add(CStr(SqlDataReader.Item("BankOwner")))

                    lvItem.SubItems.Add(CStr(SqlDataReader.Item("Homepage")))

                    lvItem = Nothing

                Loop

            End If

            SqlDataReader.Close()

        Catch ex As Exception

            Call WriteErrorReport(Text, ex)

        Finally

            ' Runs after a failure too, closing the connection and restoring the cursor; the
            ' reader is closed only when no error occurs.
            MssqlConncetion.Close()

            Cursor = Cursors.Default

        End Try

    End Sub


    Private Sub btnBanking_Click(sender As Object, e As EventArgs) Handles btnBanking.Click

        If lvBankList.SelectedItems.Count = 0 Then
            MsgBox("은행을 먼저 선택하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "OMR프로")
        Else

            Try

                ' Index 3 is the Homepage column added during load.
                DF.fnViewWebPage(lvBankList.SelectedItems(0).SubItems(3).Text)

            Catch ex As Exception

                Call WriteErrorReport(Text, ex)

            End Try
        End If

    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

        If selectedBankName.Length = 0 Then
            MsgBox("입금을 원하는 은행을 선택하여 주세요.", MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly)
        Else
            ' Setting DialogResult closes a form shown modally.
            DialogResult = DialogResult.OK
        End If

    End Sub


    Private Sub lvBankList_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lvBankList.SelectedIndexChanged

        ' A ListView raises this on deselection as well, for example when switching rows, so the
        ' fields are cleared before the new row sets them.
        If lvBankList.SelectedItems.Count = 0 Then
            selectedBankName = String.Empty
            selectedAccout = String.Empty
            selectedBankOwner = String.Empty
        Else
            Try
                selectedBankName = lvBankList.SelectedItems(0).SubItems(0).Text
                selectedAccout = lvBankList.SelectedItems(0).SubItems(1).Text
                selectedBankOwner = lvBankList.SelectedItems(0).SubItems(2).Text
            Catch ex As Exception
                Call WriteErrorReport(Text, ex)
            End Try
        End If

    End Sub


End Class
