' The main window through its own toolbar: the child windows with a tab each, the settings dialog, and the exit
' (window bounds saved and restored, the usage log).
Imports OMR_PRO

Public Class MainTests
    Implements IClassFixture(Of MainTests.Academy)

    ''' <summary>
    ''' xUnit builds this fixture once for the class and hands it to the constructor, whose empty
    ''' body only ensures one academy exists before any of these tests runs.
    ''' </summary>
    Public Class Academy
        Public Sub New()
            TestKit.NewAcademy()
        End Sub
    End Class

    Public Sub New(academy As Academy)
    End Sub

    <Fact>
    Public Sub Toolbar_OpensChildrenWithTabs_SecondClickActivates_ConfigAsDialog()
        TestKit.WithMain(Sub(main)
            TestKit.Click(main.tsbMemberInfo)
            TestKit.Click(main.tsbCaldaTia)
            TestKit.Click(main.tsbRegularExample)
            ' The second member-info click opens no new window but activates the open one, which
            ' is why three children and three tabs remain and member info ends up active.
            TestKit.Click(main.tsbMemberInfo)
            Assert.Equal({"frmCaldaTiaList", "frmMemberInfo", "frmRegularExampleList"}, main.MdiChildren.Select(Function(c) c.GetType().Name).OrderBy(Function(n) n))
            Assert.Equal(3, main.tcChildeForm.TabPages.Count)
            For Each child In main.MdiChildren
                ' Each tab is keyed by its child's Name and must show the child's Text.
                Assert.Equal(child.Text, main.tcChildeForm.TabPages(child.Name).Text)
            Next
            Assert.IsType(Of frmMemberInfo)(main.ActiveMdiChild)
            Assert.Equal("frmMemberInfo", main.tcChildeForm.SelectedTab.Name)

            Dim modal As Boolean
            TestKit.OnDialog(Of frmConfig)(Sub(f)
                                               ' Modal is read inside the handler because it is
                                               ' true only while the form is shown with ShowDialog;
                                               ' closing it then lets the click return.
                                               modal = f.Modal
                                               f.Close()
                                           End Sub)
            TestKit.Click(main.tsbConfig)
            Assert.True(modal)
        End Sub)
    End Sub

    <Fact>
    Public Sub ClosingAChild_DropsItsTab()
        TestKit.WithMain(Sub(main)
            TestKit.Click(main.tsbMemberInfo)
            TestKit.Click(main.tsbCaldaTia)
            TestKit.Click(main.MdiChildren.OfType(Of frmCaldaTiaList).Single().btnClose)
            Assert.Equal({"frmMemberInfo"}, main.tcChildeForm.TabPages.Cast(Of TabPage).Select(Function(p) p.Name))
            TestKit.Click(main.MdiChildren.OfType(Of frmMemberInfo).Single().btnClose)
            Assert.Empty(main.tcChildeForm.TabPages)
        End Sub)
    End Sub

    <Fact>
    Public Sub Exit_AsksOnce_SavesBounds_RestoredAtNextStart_WritesUsageLog()
        ' Application.Exit ends the message loop of its own thread, so the window runs on a thread of its own.
        Dim asked = TestKit.Messages.Count
        ' An assertion failing on the UI thread would not fail the test by itself, so the
        ' exception is kept and rethrown after Join.
        Dim failure As Exception = Nothing
        Dim ui As New Threading.Thread(Sub()
                                           Try
                                               Dim main As New frmMain
                                               main.Show()
                                               main.WindowState = FormWindowState.Normal
                                               main.Bounds = New Rectangle(40, 50, 900, 700)
                                               TestKit.Click(main.tsbExit)
                                               Assert.True(main.IsDisposed)
                                           Catch ex As Exception
                                               failure = ex
                                           End Try
                                       End Sub)
        ' Windows Forms needs a single-threaded apartment on the thread that runs its windows.
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.Start()
        ui.Join()
        If failure IsNot Nothing Then Throw failure
        Application.DoEvents() ' takes the quit message that Application.Exit posts
        ' Skip(asked) looks only at messages raised since the exit began, so exactly one
        ' confirmation is required.
        Assert.Equal({"프로그램을 종료하시겠습니까?"}, TestKit.Messages.Skip(asked))
        With Global.OMR_PRO.My.Settings
            ' Bounds 40,50,900,700 are stored as x;width and y;height, giving 40;900 and 50;700,
            ' with the maximized flag False.
            Assert.Equal({"False", "40;900", "50;700"}, {CStr(.CONFIG_MAIN_MAX_TF), .CONFIG_MAIN_X_WIDTH, .CONFIG_MAIN_Y_HEIGHT})
        End With
        Assert.Equal({"Run"}, TestKit.Query("SELECT workdiv FROM tb_users_usage WHERE userwork = '프로그램 종료'").Rows.Cast(Of DataRow).Select(Function(r) r(0)))

        Using again As New frmMain
            again.Show()
            ' A fresh main window must come back in the normal state with the saved position and
            ' size.
            Assert.Equal({"Normal", "{X=40,Y=50,Width=900,Height=700}"}, {again.WindowState.ToString(), again.Bounds.ToString()})
            again.Hide()
        End Using
    End Sub

End Class
