' This is the main MDI form. On load it restores the window bounds saved in settings, its toolbar
' buttons open child forms or the settings dialog, and a tab strip is kept in step with the open
' MDI children. Bounds are stored as two strings, "X;Width" and "Y;Height", which ProgramExit
' writes and frmMain_Load reads, and the maximized flag takes precedence over them. Both exit
' paths, the toolbar button and closing the window, ask for confirmation and then go through
' ProgramExit.
Imports NControlLibrary3

Public Class frmMain

    Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
        Try
            ' The maximized flag wins over any stored coordinates. ProgramExit clears both strings
            ' whenever it sets this flag.
            If My.Settings.CONFIG_MAIN_MAX_TF = True Then
                Me.WindowState = FormWindowState.Maximized
            Else
                ' If either string is empty, the form falls back to maximized, as on a first run.
                If My.Settings.CONFIG_MAIN_X_WIDTH.Length = 0 _
                    Or My.Settings.CONFIG_MAIN_Y_HEIGHT.Length = 0 Then
                    Me.WindowState = FormWindowState.Maximized
                Else
                    ' Each setting packs a position and a size as "position;size". For example,
                    ' "120;1024" in the width setting gives an X of 120 and a width of 1024. A
                    ' string without ';' throws at index 1 and goes to the Catch, so the form
                    ' keeps its designer bounds.
                    Dim nX As Integer = CInt(My.Settings.CONFIG_MAIN_X_WIDTH.Split(";"c)(0))
                    Dim nY As Integer = CInt(My.Settings.CONFIG_MAIN_Y_HEIGHT.Split(";"c)(0))
                    Dim nW As Integer = CInt(My.Settings.CONFIG_MAIN_X_WIDTH.Split(";"c)(1))
                    Dim nH As Integer = CInt(My.Settings.CONFIG_MAIN_Y_HEIGHT.Split(";"c)(1))

                    Me.WindowState = FormWindowState.Normal
                    ' A manual start position is needed so that the Location assigned below is
                    ' used rather than a computed one.
                    Me.StartPosition = FormStartPosition.Manual

                    ' A window saved far off screen is moved to the origin and keeps its saved
                    ' size.
                    If nX < -10000 Or nY < -10000 Then
                        Me.Location = New Point(0, 0)
                        Me.Size = New Size(nW, nH)
                    Else
                        Me.Location = New Point(nX, nY)
                        Me.Size = New Size(nW, nH)
                    End If
                End If
            End If
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    Private Sub tsbMemberInfo_Click(sender As Object, e As EventArgs) Handles tsbMemberInfo.Click
        AddChildForm(Me, New frmMemberInfo)
    End Sub


    Private Sub tsbCaldaTia_Click(sender As Object, e As EventArgs) Handles tsbCaldaTia.Click
        AddChildForm(Me, New frmCaldaTiaList)
    End Sub

    Private Sub tsbRegularExample_Click(sender As Object, e As EventArgs) Handles tsbRegularExample.Click
        AddChildForm(Me, New frmRegularExampleList)
    End Sub

    Private Sub tsbConfig_Click(sender As Object, e As EventArgs) Handles tsbConfig.Click
        Try
            Dim fm As New frmConfig
            ' ShowDialog does not dispose the form when it closes, so it is disposed explicitly
            ' afterwards.
            fm.ShowDialog()
            fm.Dispose()
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    Private Sub tsbExit_Click(sender As Object, e As EventArgs) Handles tsbExit.Click
        CallExit()
    End Sub

    ''' <summary>
    ''' The toolbar exit asks the same question as the window-close path before calling ProgramExit.
    ''' </summary>
    Private Sub CallExit()
        If MsgBox("프로그램을 종료하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "OMR프로") = MsgBoxResult.Yes Then
            ProgramExit()
        End If
    End Sub

    Private Sub frmMainMDI_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' ProgramExit hides the form before calling Application.Exit. When Application.Exit raises
        ' this event again, the form is already hidden, so it returns here without prompting a
        ' second time.
        If Not Me.Visible Then
            Return
        End If

        If MsgBox("프로그램을 종료하시겠습니까?", MsgBoxStyle.Question + MsgBoxStyle.YesNo, "OMR프로") = MsgBoxResult.Yes Then
            ProgramExit()
        Else
            ' Answering No cancels the close, and the form stays open.
            e.Cancel = True
        End If
    End Sub

    Private Sub ProgramExit()
        Try

            ' A minimized window is not saved, so the settings keep the last non-minimized bounds.
            If Not Me.WindowState = FormWindowState.Minimized Then

                If Me.WindowState = FormWindowState.Maximized Then
                    My.Settings.CONFIG_MAIN_MAX_TF = True
                    My.Settings.CONFIG_MAIN_X_WIDTH = ""
                    My.Settings.CONFIG_MAIN_Y_HEIGHT = ""
                Else
                    My.Settings.CONFIG_MAIN_MAX_TF = False
                    ' This writes the same "position;size" format that Load parses. For example, X
                    ' 120 and width 1024 become "120;1024".
                    My.Settings.CONFIG_MAIN_X_WIDTH = Me.Location.X.ToString & ";" & Me.Size.Width.ToString
                    My.Settings.CONFIG_MAIN_Y_HEIGHT = Me.Location.Y.ToString & ";" & Me.Size.Height.ToString
                End If

                My.Settings.Save()
            End If


            ' The log entry is written before Application.Exit ends the message loop. The window is
            ' hidden first, so the Closing that Application.Exit raises does not ask again.
            AddWorking(ProgramMethod.WorkingLogDiv.Run, "프로그램 종료", "", "")
            Me.Hide()
            Application.Exit()

        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    Private Sub tsbManual_Click(sender As Object, e As EventArgs) Handles tsbManual.Click
        DF.fnViewWebPage("http://support.example/talnemex/")
    End Sub

    Private Sub tsbTalnemexHelp_Click(sender As Object, e As EventArgs) Handles tsbTalnemexHelp.Click

    End Sub

    ''' <summary>
    ''' The tab strip is rebuilt here. Each child without a tab gets one keyed by its Name, tabs of
    ''' children that are disposing are removed, and the active child's tab is then selected.
    ''' Because tabs are keyed by Name, two children with the same Name share one tab.
    ''' </summary>
    Private Sub frmMain_MdiChildActivate(sender As Object, e As System.EventArgs) Handles Me.MdiChildActivate
        Try
            Dim strFormName As String = ""

            If Not Me.ActiveMdiChild Is Nothing Then
                strFormName = Me.ActiveMdiChild.Name
            End If

            If Me.MdiChildren.Length > 0 Then
                For Each fm As System.Windows.Forms.Form In Me.MdiChildren
                    If Not fm Is Nothing Then
                        If Not fm.Disposing Then
                            If tcChildeForm.TabPages(fm.Name) Is Nothing Then
                                Dim pt As New System.Windows.Forms.TabPage(fm.Text)
                                pt.Name = fm.Name
                                pt.Tag = fm.Name
                                tcChildeForm.Controls.Add(pt)
                            End If
                        Else
                            If Not tcChildeForm.TabPages(fm.Name) Is Nothing Then
                                ' Disposing the tab page also removes it from the tab control.
                                tcChildeForm.TabPages(fm.Name).Dispose()
                            End If
                        End If
                    End If
                Next

                If tcChildeForm.TabPages.Count > 0 Then
                    ' If there is no active child, or it has no tab, the first tab is selected.
                    If tcChildeForm.TabPages(strFormName) Is Nothing Then
                        tcChildeForm.SelectTab(0)
                    Else
                        tcChildeForm.SelectTab(tcChildeForm.TabPages(strFormName))
                    End If
                End If
            End If
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

End Class
