' Builds SQL Server connection strings and runs stored procedures against them. Both connection
' strings take their server from the DB_SERVER setting, and each runs its ID and password fields
' through fnReturnDecrypt with its own key. GetExecProcSelect opens a new connection on each call.
' RemoveQuery instead reuses the module's shared MssqlConncetion and MssqlCommand, so it clears
' and refills their parameters on every call and closes the connection when it is done.
Imports System.Data.SqlClient
Imports System.Windows.Forms
Imports NControlLibrary3.DF

Module ProgramDataBase
    Public SqlDataReader As SqlDataReader
    Public SqlDataAdapter As New SqlDataAdapter
    Public DataTable As New DataTable
    Public DataCatalogName As String = "PJ_OMR_SERVER"

    ''' <summary>
    ''' The key passed to fnReturnDecrypt with dbconnID and dbconnPWD in ConnectionString.
    ''' </summary>
    Public dbKey As String = "DB_KEY_PLACEHOLDER"
    Private dbconnID As String = "NEFLCC"
    Private dbconnPWD As String = "c]][\Z\^WW[TUYQTUNOQKROHNFFJCC"
    Private dbconnServer As String = "hifleccb`f^]\\\Z^XW]UTRSQUONNLKMIHGKEGGB"


    ''' <summary>
    ''' Module fields are initialized top to bottom, so this call to ConnectionString comes after
    ''' dbKey, dbconnID, dbconnPWD and DataCatalogName are set. Declaring it above them would pass
    ''' unset values to fnReturnDecrypt.
    ''' </summary>
    Public MssqlConncetion As New SqlConnection(ConnectionString())
    ''' <summary>
    ''' The command is bound to the shared connection once, so RemoveQuery only has to reset its
    ''' type, text and parameters.
    ''' </summary>
    Public MssqlCommand As SqlCommand = MssqlConncetion.CreateCommand()


    Private sqlconnID As String = "jkighfdecia`d^]b[Z]^WWZTWSRSOOSTKOHIJNEFBC"
    Private sqlconnPWD As String = "ddcba`a_][\Z_]W[ZTWSRROOPRKQNHLIEEJB"
    Public sqlAlimiBellconnName As String = ""
    Public sqlconnServer As String = "}~{y{xywuztrupornljkingfgdcbb`c^]``Z`[WYZTWWQWSNOOKQNHHJELGB"
    ''' <summary>
    ''' The key paired with sqlconnID and sqlconnPWD in SmsConnectionString.
    ''' </summary>
    Private strHwan As String = "SMS_KEY_PLACEHOLDER"

    Public Function ConnectionString() As String
        ' DB_SERVER is read again on each call, so a changed setting reaches connections built
        ' later. MssqlConncetion keeps the string it got at startup.
        ConnectionString = "User ID=" + fnReturnDecrypt(dbconnID, dbKey) +
                           "; Password=" + fnReturnDecrypt(dbconnPWD, dbKey) +
                           "; Initial Catalog=" + DataCatalogName +
                           "; Data Source=" + My.Settings.DB_SERVER
    End Function

    ''' <summary>
    ''' The catalog is sqlAlimiBellconnName, which is empty here. The server comes from the
    ''' DB_SERVER setting, as in ConnectionString.
    ''' </summary>
    Public Function SmsConnectionString() As String
        SmsConnectionString = "User ID=" + fnReturnDecrypt(sqlconnID, strHwan) +
                           "; Password=" + fnReturnDecrypt(sqlconnPWD, strHwan) +
                           "; Initial Catalog=" + sqlAlimiBellconnName +
                           "; Data Source=" + My.Settings.DB_SERVER
    End Function


    '============================================================
    '프로시저 실행을 통해서 가져온결과 DataTable로 리턴 But Parameter
    Public Function GetExecProcSelect(Proc As String, ParamArray pa() As SqlParameter) As DataTable
        ' Fills a DataTable from the stored procedure Proc with the given parameters. Errors are
        ' reported rather than thrown, so callers always get a table back, possibly empty, and
        ' never Nothing.
        Dim dt As New DataTable
        Dim msconn As New SqlConnection(ConnectionString)
        Try
            Dim da As New SqlDataAdapter(Proc, msconn)
            da.SelectCommand.CommandType = CommandType.StoredProcedure
            ' A SqlParameter can belong to only one parameter collection, so callers must pass new
            ' parameter objects on each call.
            da.SelectCommand.Parameters.AddRange(pa)

            dt.Clear()
            ' Fill opens the closed connection itself and closes it again afterwards; the Close in
            ' Finally covers the paths where Fill never ran.
            da.Fill(dt)

        Catch ex As Exception
            Call ProgramMethod.WriteErrorReport("GetExecProcSelect", ex)
        Finally
            msconn.Close()
        End Try

        Return dt
    End Function


    '============================================================
    '삭제시
    '2014-04-23
    Public Function RemoveQuery(inTitle As String, inTableName As String, inKeyName As String, inIdx As String, Optional ByVal DirectTF As Boolean = False) As Boolean
        ' Returns True only if the procedure ran without an exception. A missing selection, a No
        ' answer or an empty table or key name all return False.
        Dim rtb As Boolean = False

        ' With DirectTF set to True, the prompts and the empty-value checks are all skipped, and
        ' the values go straight to the procedure.
        If DirectTF = False Then '대화창을 띄워서 삭제하는 방식
            '선택한 항목이 없으면 통과
            If inIdx.Length = 0 Then
                MsgBox("삭제할 " & inTitle & " 먼저 선택하세요.", MsgBoxStyle.Exclamation, "OMR프로")
                Return rtb
            End If

            '확인창
            If MsgBox("선택한 " & inTitle & " 정말로 삭제하시겠습니까?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "OMR프로") = MsgBoxResult.No Then Return rtb

            '선택된 테이블이 없거나 삭제할 값이 없을경우 나가기
            If inTableName.Length = 0 Or inKeyName.Length = 0 Then
                Return rtb
            End If
        End If

        Try

            Try
                MssqlCommand.CommandType = CommandType.StoredProcedure
                ' Prefixing the database name with ".." calls the procedure in that database's
                ' default schema, for example "OMR18NGR3067..SP_REMOVE_QUERY" with the default
                ' AdminCode.
                MssqlCommand.CommandText = PublicVars.AdminCode & "..SP_REMOVE_QUERY"

                With MssqlCommand.Parameters
                    .Clear()
                    .Add("TableName", SqlDbType.VarChar).Value = inTableName
                    .Add("KeyName", SqlDbType.VarChar).Value = inKeyName
                    .Add("Idx", SqlDbType.VarChar).Value = inIdx
                End With

                ' The connection is opened only when it is Closed. The Finally below closes it
                ' again, so the next call also finds it closed.
                If MssqlConncetion.State = ConnectionState.Closed Then MssqlConncetion.Open()

                MssqlCommand.ExecuteNonQuery()
                rtb = True

            Catch ex As Exception
                Call ProgramMethod.WriteErrorReport("RemoveQuery", ex)
                rtb = False
            End Try

        Finally
            MssqlConncetion.Close()
        End Try

        Return rtb
    End Function

End Module
