' Program startup: checks that a network is present, then runs the update check. It then shows the
' login dialog, and opens the main window only if login returns OK.
Imports NControlLibrary3.DF

Module ProgramMain
    <STAThread()>
    Sub Main(args() As String)
        Application.EnableVisualStyles()
        Application.SetCompatibleTextRenderingDefault(False)

        Dim bNetwork As Boolean = SystemInformation.Network

        If bNetwork = False Then
            MsgBox("현재 시스템 네트워크 상태를 확인하여 주세요." & vbNewLine & "정상적인 이용을 위해서 인터넷에 연결되어야 합니다.", MsgBoxStyle.Information, "OMR프로")
            ' Application.Exit does not end Main by itself, so each exit path also needs Exit Sub
            ' to stop startup.
            Application.Exit()
            Exit Sub
        End If

        Try
            Dim strXml As String = String.Empty

            If My.Computer.Network.IsAvailable Then
                strXml = NControlLibrary3.DF.fnInitProgramUpdate("", "", True)
                ' "-1" means the server is under maintenance and "1" quits without a message. Any
                ' other result, or an exception in the update check, lets startup go on to login.
                Select Case strXml
                    Case "-1"
                        MsgBox("서버 점검중입니다.", MsgBoxStyle.Information, "OMR프로")
                        Application.Exit()
                        Exit Sub
                    Case "1"
                        Application.Exit()
                        Exit Sub
                End Select
            End If
        Catch ex As Exception
            Call OMR_PRO.ProgramMethod.WriteErrorReport("ProgramMain_UpdateCheck", ex)
        End Try


        Try

            Dim frmLogin As New frmLogin

            ' Cancelling or closing the login dialog ends Main, and the program with it, without
            ' showing frmMain.
            If frmLogin.ShowDialog() = DialogResult.OK Then
                frmLogin.Dispose()
                Dim frmMain As New frmMain
                frmMain.ShowDialog()
            End If
        Catch ex As Exception
            Call OMR_PRO.ProgramMethod.WriteErrorReport("ProgramMain_Login", ex)
        End Try
    End Sub

End Module
