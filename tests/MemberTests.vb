' Members (원생관리) through frmMemberInfo, its group tree and frmMemberRegister: list, search, filter by group, add,
' edit, delete, and a member's exam history by month range; then the rules the member procedures keep.
Imports OMR_PRO

Public Class MemberTests
    Implements IClassFixture(Of MemberTests.Academy)

    ''' <summary>Groups 1반 2반 3반; 김민수 (1반), 김하나 (2반), 이영희 and ParkJunho (no group) to list, 박철수 (3반) to edit, 정희수 to delete.</summary>
    Public Class Academy
        ''' <summary>
        ''' membergroup 1 to 3 refer to the three groups by the ids they get in the fresh academy,
        ''' and 0 means no group, which the member procedures report as 전체 원생.
        ''' </summary>
        Public Sub New()
            TestKit.NewAcademy()
            TestKit.Query("INSERT INTO tb_member_group (groupname) VALUES ('1반'), ('2반'), ('3반');" &
                "INSERT INTO tb_member (membercode, membername, membersex, membergroup, membermobile, mobiletf, memo) VALUES " &
                "('50001', '김민수', '남자', 1, '', false, ''), ('50002', '김하나', '여자', 2, '', false, ''), ('50003', '이영희', '여자', 0, '', false, '')," &
                "('50004', '박철수', '남자', 3, '010-1111-2222', true, '메모'), ('50005', '정희수', '여자', 0, '', false, ''), ('50007', 'ParkJunho', '남자', 0, '', false, '')")
        End Sub
    End Class

    Public Sub New(academy As Academy)
    End Sub

    Private Shared Function Names(f As frmMemberInfo) As String()
        ' Column 1 holds the member name; the item's own Text and its Tag are the member code.
        Return f.lvMember.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems(1).Text).ToArray()
    End Function

    Private Shared Sub Pick(f As frmMemberInfo, code As String)
        ' Single throws unless exactly one row carries the code, so a missing or duplicated member
        ' fails the test here.
        f.lvMember.Items.Cast(Of ListViewItem).Single(Function(i) CStr(i.Tag) = code).Selected = True
    End Sub

    ' ------------------------------------------------------------------ jobs

    <Fact>
    Public Sub List_SearchByName_FilterByGroupTree()
        Using f As New frmMemberInfo
            f.Show()
            ' Except is used rather than Equal because every test in this class shares one academy
            ' and others add or rename members, so the list may hold more names.
            Assert.Empty({"김민수", "김하나", "이영희"}.Except(Names(f)))
            Assert.Equal(f.lvMember.Items.Count & "명 검색", f.ToolStripStatusLabel1.Text)
            ' The test expects image 0 for the male member 50001 and image 1 for the female member
            ' 50002.
            Assert.Equal({0, 1}, {"50001", "50002"}.Select(Function(c) f.lvMember.Items.Cast(Of ListViewItem).Single(Function(i) CStr(i.Tag) = c).ImageIndex))

            f.txtSearchName.Text = "김"
            TestKit.Click(f.btnSearch)
            Assert.Equal({"김민수", "김하나"}, Names(f))
            f.txtSearchName.Text = "park"
            ' Lower-case park still finds the member stored with a capital P, so the name search
            ' ignores case.
            TestKit.Click(f.btnSearch)
            Assert.Equal({"ParkJunho"}, Names(f))
            ' The search text is set back to 김 so the group filter below is checked together with
            ' it.
            f.txtSearchName.Text = "김"
            TestKit.Click(f.btnSearch)

            ' tvMemberGroup is a container whose inner TreeView has the same name, so Find
            ' searches its children to reach the tree itself.
            Dim tree = DirectCast(f.tvMemberGroup.Controls.Find("tvMemberGroup", True)(0), TreeView)
            Assert.Equal({"전체 그룹", "1반", "2반", "3반"}, tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Text))
            ' Node 0 is the all-groups node, so index 2 is 2반.
            tree.SelectedNode = tree.Nodes(2)
            Assert.Equal({"김하나"}, Names(f))                          ' 2반 and the search text together
            TestKit.Click(f.btnRefresh)
            Assert.Equal({"김하나"}, Names(f))                          ' the search text goes, the group stays
            Assert.Equal("", f.txtSearchName.Text)
            tree.SelectedNode = tree.Nodes(0)
            Assert.Contains("이영희", Names(f))
        End Using
    End Sub

    <Fact>
    Public Sub Add_NewFiveDigitCode_CombosFilled()
        ' Messages is cleared so the final check sees only this test's prompts.
        TestKit.Messages.Clear()
        Using f As New frmMemberInfo
            f.Show()
            TestKit.OnDialog(Of frmMemberRegister)(
                Sub(d)
                    Assert.Equal({"전체 원생", "1반", "2반", "3반"}, d.cboGroup.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                    Assert.Equal({"남자", "여자"}, d.cboSex.Items.Cast(Of Object).Select(Function(i) i.ToString()))
                    ' OK with no name only prompts and leaves the dialog open for the fields
                    ' filled next.
                    TestKit.Click(d.btnOK)                                ' no name
                    d.txtMemberName.Text = "최신입"
                    d.ucMemberMobile.SetNumber = "010-2222-3333"
                    d.cboSex.Text = "여자"
                    d.cboGroup.Text = "3반"
                    d.chkMobileWeb.Checked = True
                    d.txtMemo.Text = "신규"
                    TestKit.Click(d.btnOK)
                End Sub)
            TestKit.Click(f.btnMemberAdd)
            Dim row = f.lvMember.Items.Cast(Of ListViewItem).Single(Function(i) i.SubItems(1).Text = "최신입")
            Assert.Matches("^\d{5}$", row.Text)
            ' concat_ws skips NULL fields and the CASE gives NULL when mobiletf is false, so True
            ' in that place proves the web flag was stored; 3반 is stored as group 3.
            Assert.Equal("최신입|010-2222-3333|여자|3|True|신규",
                         Scalar("SELECT concat_ws('|', membername, membermobile, membersex, membergroup, CASE WHEN mobiletf THEN 'True' END, memo) FROM tb_member WHERE membercode = '" & row.Text & "'"))
            Assert.Equal("Insert", Scalar("SELECT workdiv FROM tb_users_usage WHERE userwork = '원생 등록' AND membercode = '" & row.Text & "'"))
        End Using
        Assert.Equal({"원생 이름을 입력하여 주세요."}, TestKit.Messages)
    End Sub

    <Fact>
    Public Sub Edit_DialogFilledFromTheDatabase()
        Using f As New frmMemberInfo
            f.Show()
            Pick(f, "50004")
            TestKit.OnDialog(Of frmMemberRegister)(
                Sub(d)
                    Assert.Equal({"원생 수정", "박철수", "010-1111-2222", "남자", "3반", "True", "메모"},
                                 {d.Text, d.txtMemberName.Text, d.ucMemberMobile.fnGetNumberWithSymbol, d.cboSex.Text, d.cboGroup.Text, CStr(d.chkMobileWeb.Checked), d.txtMemo.Text})
                    d.txtMemberName.Text = "박철민"
                    ' Choosing 전체 원생 stores group 0, as the check after the dialog shows.
                    d.cboGroup.Text = "전체 원생"
                    TestKit.Click(d.btnOK)
                End Sub)
            TestKit.Click(f.btnMemberMod)
            Assert.Contains("박철민", Names(f))
        End Using
        Assert.Equal("박철민|0", Scalar("SELECT membername || '|' || membergroup FROM tb_member WHERE membercode = '50004'"))
        Assert.Equal("Update", Scalar("SELECT workdiv FROM tb_users_usage WHERE userwork = '원생 수정' AND membercode = '50004'"))
    End Sub

    <Fact>
    Public Sub Delete_OneConfirmation_MarksGoToo_NothingLeftToEdit()
        Dim exam = Scalar("INSERT INTO tb_caldatia (exampletitle) VALUES ('삭제용') RETURNING exampleidx")
        TestKit.Query("INSERT INTO tb_caldatia_mark (exampleidx, membercode, subjectidx, question, mark) VALUES (" & exam & ", '50005', 0, 1, '1')")
        TestKit.Messages.Clear()
        Using f As New frmMemberInfo
            f.Show()
            Pick(f, "50005")
            ' The queued Yes answers the one delete confirmation this test expects.
            TestKit.Answers.Enqueue(MsgBoxResult.Yes)
            TestKit.Click(f.btnMemberDel)
            Assert.DoesNotContain("정희수", Names(f))
            Dim members = Scalar("SELECT count(*) FROM tb_member")
            ' The count is taken so the later check proves nothing was saved: were the deleted
            ' member still selected, this handler would press OK twice.
            TestKit.OnDialog(Of frmMemberRegister)(Sub(d)                 ' opens only if the deleted member is still picked
                                                       TestKit.Click(d.btnOK)
                                                       TestKit.Click(d.btnOK)
                                                       d.Close()
                                                   End Sub)
            TestKit.Click(f.btnMemberMod)
            ' ForgetDialogs is called because the handler is expected to stay unused.
            TestKit.ForgetDialogs()
            Assert.Equal(members, Scalar("SELECT count(*) FROM tb_member"))
        End Using
        Assert.Equal({"선택한 정희수 원생을 정말로 삭제하시겠습니까?", "수정 할 원생을 선택하여 주세요."}, TestKit.Messages)
        ' count returns bigint, so the sum of both counts is compared with a Long zero: the member
        ' row and its marks must both be gone.
        Assert.Equal(0L, Scalar("SELECT (SELECT count(*) FROM tb_member WHERE membercode = '50005') + (SELECT count(*) FROM tb_caldatia_mark WHERE membercode = '50005')"))
        Assert.Equal("Delete", Scalar("SELECT workdiv FROM tb_users_usage WHERE userwork = '원생 삭제' AND membercode = '50005'"))
    End Sub

    <Fact>
    Public Sub ExamHistory_ByMonthRange()
        ' Member 50006 gets one 상시 exam dated a year back and one type-1 정시 exam inserted with no
        ' regdate, which the list shows as today, each with one marked question.
        TestKit.Query("INSERT INTO tb_member (membercode, membername) VALUES ('50006', '한지원');" &
            "INSERT INTO tb_caldatia (exampletitle, regdate) VALUES ('지난해 상시', now() - interval '1 year');" &
            "INSERT INTO tb_caldatia_mark (exampleidx, membercode, subjectidx, question) SELECT max(exampleidx), '50006', 0, 1 FROM tb_caldatia;" &
            "INSERT INTO tb_regular_example (exampletype, exampletitle) VALUES (1, '이번 정시');" &
            "INSERT INTO tb_regular_example_mark (exampleidx, membercode, subjectidx, question) SELECT max(exampleidx), '50006', 0, 1 FROM tb_regular_example;")
        Dim texts = Function(list As ListView) list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
        ' earlier presses the ◀ button inside the named date picker; one press brings in the
        ' year-old 상시 exam and, in the 정시 list, drops today's exam.
        Dim earlier = Sub(f As Form, picker As String) TestKit.Click(f.Controls.Find(picker, True)(0).Controls.OfType(Of Button).First(Function(b) b.Text = "◀"))
        Using f As New frmMemberInfo
            f.Show()
            Pick(f, "50006")
            Assert.Empty(texts(f.lvCaldaTia))
            ' Exam type 1 is shown as 경찰(경행경채).
            Assert.Equal({"경찰(경행경채)|이번 정시|" & Today.ToString("yyyy-MM-dd")}, texts(f.lvRegularExample))
            earlier(f, "dtpAlwaysRegDate")
            Assert.Equal({"지난해 상시|" & Today.AddYears(-1).ToString("yyyy-MM-dd")}, texts(f.lvCaldaTia))
            earlier(f, "dtpRegularRegDate")
            Assert.Empty(texts(f.lvRegularExample))
        End Using
    End Sub

    ' ------------------------------------------------------------------ rules

    <Fact>
    Public Sub Rules_CodesNeverReused_NameFoundAnywhere_UpdateGivesTheCode()
        Dim code = Function() CStr(Scalar("SELECT sp_member_select_new_membercode()"))
        Dim first = code()
        TestKit.Query("SELECT sp_member_insert(membercode => '" & first & "', membername => '임시')")
        ' sp_remove_query deletes the member by table, key column and key value.
        TestKit.Query("SELECT sp_remove_query(tablename => 'TB_MEMBER', keyname => 'MemberCode', idx => '" & first & "')")
        Dim second = code()
        Assert.Matches("^\d{5}$", second)
        Assert.True(CInt(second) > CInt(first))                          ' a deleted member's code is not handed out again

        ' The doubled quotes give the quoted column name "MemberName", which must match the
        ' procedure's result exactly, case included.
        Dim list = Function(group As Integer, name As String) TestKit.Query(String.Format("SELECT ""MemberName"" FROM sp_member_select_list(groupidx => {0}, searchname => '{1}')", group, name)) _
            .Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))).ToArray()
        ' Group 0 lists every group, so both members whose names start with 김 come back, in this
        ' order.
        Assert.Equal({"김민수", "김하나"}, list(0, "김"))
        Assert.Equal({"김민수"}, list(0, "민"))                            ' anywhere in the name
        Assert.Equal({"김민수"}, list(1, ""))                              ' one group, every name

        Assert.Equal("전체 원생", Scalar("SELECT ""GroupName"" FROM sp_member_select_info(membercode => '50003')"))
        ' The update returns the code of an existing member, while the unknown 99999 yields an
        ' empty string.
        Assert.Equal({"50003", ""}, {"50003", "99999"}.Select(Function(c) CStr(Scalar("SELECT sp_member_update(membercode => '" & c & "', membername => '이영희', membersex => '여자')"))))
    End Sub

End Class
