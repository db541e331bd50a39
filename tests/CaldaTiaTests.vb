' Always-exams (상시시험) through the program's own forms and reports against the server stand-in: the list from the
' main window, register/edit with answer key, marking scanned sheets, reset, delete, the rank table, the item
' analysis, the member score report and the batch print; then the rules the academy procedures compute.
Imports System.IO
Imports OMR_PRO

''' <summary>
''' Every test gets this one shared Academy instance, so each test makes its own exam under a fresh
''' Title and finds it by its index. No test assumes the tables are empty.
''' </summary>
Public Class CaldaTiaTests
    Implements IClassFixture(Of CaldaTiaTests.Academy)

    ''' <summary>One academy: subjects 국어 and 사회 (조정점수), four members.</summary>
    Public Class Academy
        ''' <summary>
        ''' The inserts run after TestKit.NewAcademy. The later tests depend on exactly these two
        ''' subjects and on member codes 10001 to 10004.
        ''' </summary>
        Public Sub New()
            TestKit.NewAcademy()
            TestKit.Query("INSERT INTO tb_caldatia_subject (subjectname, scoretf) VALUES ('국어', false), ('사회', true);" &
                "INSERT INTO tb_member (membercode, membername, membersex) VALUES " &
                "('10001','김','남자'),('10002','이','여자'),('10003','박','남자'),('10004','최','여자');")
        End Sub
    End Class

    ''' <summary>
    ''' The parameter only makes xUnit build the shared fixture. The tests read its data through
    ''' TestKit and the database, not through this object.
    ''' </summary>
    Public Sub New(academy As Academy)
    End Sub

    ' ------------------------------------------------------------------ helpers

    Private Shared Function Subject(name As String) As Integer
        ' Subject indexes are read back by name because the fixture's insert lets the database
        ' assign them.
        Return CInt(Scalar("SELECT subjectidx FROM tb_caldatia_subject WHERE subjectname = '" & name & "'"))
    End Function

    Private Shared Function Title() As String
        ' Eight hex characters of a new GUID keep titles apart between tests. Searches, sheet
        ' folders and SQL lookups all go by title.
        Return "상시" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>국어 in slot 01 (keys 1,2,3 worth 10,20,30) and 사회 in slot 03 (keys 4,5 worth 50 each).</summary>
    Private Shared Function NewExam(examTitle As String) As Integer
        ' With exampleidx 0 the call creates the exam, and its scalar result is used as the new
        ' index. Slot 02 is left empty on purpose, and the list and the register form show it as
        ' blank.
        Dim idx = CInt(Scalar(String.Format("SELECT sp_caldatia_insert_update(exampleidx => 0, exampletitle => '{0}', subjectidx01 => {1}, " &
                                            "subjectquestion01 => 3, subjectidx03 => {2}, subjectquestion03 => 2)", examTitle, Subject("국어"), Subject("사회"))))
        ' Wrapping the call in count() runs the procedure once per VALUES row and returns a single
        ' value. Each tuple is (question within its subject, subject, key, points).
        TestKit.Query(String.Format("SELECT count(sp_caldatia_answer_insert(exampleidx => {0}, question => q, subjectidx => s, answer => a, score => p)) " &
                                    "FROM (VALUES (1, {1}, 1, 10), (2, {1}, 2, 20), (3, {1}, 3, 30), (1, {2}, 4, 50), (2, {2}, 5, 50)) v(q, s, a, p)",
                                    idx, Subject("국어"), Subject("사회")))
        Return idx
    End Function

    ''' <summary>Stores one sheet as the marking window does.</summary>
    Private Shared Sub Mark(idx As Integer, member As String, marks As String)
        ' Marks are comma-separated, one entry per question in slot order: 국어 1..3, then 사회 1..2.
        ' An empty entry is an unanswered question, and a two-digit entry such as 13 is a double
        ' mark.
        TestKit.Query(String.Format("SELECT count(sp_caldatia_mark_insert(exampleidx => {0}, membercode => '{1}', marks => '{2}'))", idx, member, marks))
    End Sub

    ''' <summary>
    ''' Totals 160, 80, 20, 80: 국어 60 30 20 30 (a double mark "13" is wrong), 사회 100 50 0 50.
    ''' </summary>
    Private Shared Function MarkedExam() As Integer
        Dim idx = NewExam(Title())
        Mark(idx, "10001", "1,2,3,4,5")
        ' Against keys 1,2,3 and 4,5: 10002 gets 10+20 in 국어 (question 3 blank) and 50 in 사회 (key
        ' 4 right, 3 wrong), so 80. 10003 scores only 국어 question 2 for 20. 10004 gets 30 plus 사회
        ' question 2, so 80.
        Mark(idx, "10002", "1,2,,4,3")
        Mark(idx, "10003", "13,2,1,1,1")
        Mark(idx, "10004", "1,2,,3,5")
        Return idx
    End Function

    ''' <summary>Opens the list from the main window's 상시시험 button and selects the exam.</summary>
    Private Shared Sub WithList(idx As Integer, action As Action(Of frmCaldaTiaList))
        ' The exam list is reached only through the toolbar button. Single fails unless exactly
        ' one list window is open among the MDI children.
        TestKit.WithMain(Sub(main)
                             TestKit.Click(main.tsbCaldaTia)
                             Dim list = main.MdiChildren.OfType(Of frmCaldaTiaList).Single()
                             ' An idx of 0 selects nothing, for jobs that need no chosen exam.
                             ' Otherwise Single needs exactly one row tagged with that index.
                             If idx > 0 Then list.lvCaldaTia.Items.Cast(Of ListViewItem).Single(Function(i) CInt(i.Tag) = idx).Selected = True
                             action(list)
                         End Sub)
    End Sub

    Private Shared Function SheetDir(examTitle As String, Optional daysAgo As Integer = 0) As String
        ' The folder name is the date daysAgo days before today as yyyyMMdd, an underscore, then
        ' the title. A nonzero daysAgo lets a test build an earlier day's folder for the same
        ' exam.
        Return Path.Combine(Application.StartupPath, "Ex_Answer_Sheet", Today.AddDays(-daysAgo).ToString("yyyyMMdd") & "_" & examTitle)
    End Function

    Private Shared Function Texts(item As ListViewItem) As String()
        ' Returns every column's text in display order, starting with the item's own text, so a
        ' whole row compares as one array.
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text).ToArray()
    End Function

    ' ------------------------------------------------------------------ jobs

    <Fact>
    Public Sub ListAndSearch_ByMonthAndKeyword()
        Dim t = Title()
        Dim idx = NewExam(t), old = NewExam(t & "지난해")
        ' The second exam is moved back a year, so the list that opens by default must leave it
        ' out.
        TestKit.Query("UPDATE tb_caldatia SET regdate = now() - interval '1 year' WHERE exampleidx = " & old)
        WithList(0, Sub(list)
                        Assert.Equal("상시시험 관리", list.Text)
                        Dim row = list.lvCaldaTia.Items.Cast(Of ListViewItem).Single(Function(i) CInt(i.Tag) = idx)
                        ' The row holds the title, then the subject slots in order with only 01
                        ' and 03 filled, then today's date.
                        Assert.Equal({t, "국어", "", "사회", "", "", Today.ToString("yyyy-MM-dd")}, Texts(row))
                        Assert.DoesNotContain(list.lvCaldaTia.Items.Cast(Of ListViewItem), Function(i) CInt(i.Tag) = old)
                        list.txtSearch.Text = t
                        TestKit.Click(list.btnSearch)
                        ' Only one hit, even though the older exam's title begins with t.
                        Assert.Equal("1건 검색", list.ToolStripStatusLabel1.Text)
                        list.txtSearch.Text = t & "없음"
                        TestKit.Click(list.btnSearch)
                        Assert.Equal("0건 검색", list.ToolStripStatusLabel1.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Register_WithAnswerKey()
        Dim t = Title()
        ' Cleared so that only the two refusals from this test are compared at the end.
        TestKit.Messages.Clear()
        ' The handler is set up before the list's add button opens the dialog. The first two
        ' btnInsert clicks are refused, and their messages are checked after the dialog closes.
        TestKit.OnDialog(Of frmCaldaTiaRegister)(
            Sub(f)
                TestKit.Click(f.btnInsert)                           ' no title
                f.txtExampleTitle.Text = t
                TestKit.Click(f.btnInsert)                           ' no subject
                ' Index 0 of each combo is a placeholder, so 2 and 1 select the subjects in the
                ' fixture's insert order.
                f.cboSubject01.SelectedIndex = 2                     ' 사회
                f.nudQuestionCount01.Value = 2
                f.cboSubject02.SelectedIndex = 1                     ' 국어
                f.nudQuestionCount02.Value = 3
                TestKit.Click(f.btnInsert)
                ' Rows follow the slots: 사회's two questions first, then 국어's three.
                Assert.Equal(6, f.dgvAnswer.Rows.Count)             ' 5 questions and the new row
                For i = 0 To 4
                    ' Column 2 is the key and column 3 the score. Row i gets key i+1 and score
                    ' 10(i+1), so 사회 gets 1:10 and 2:20, and 국어 gets 3:30, 4:40 and 5:50.
                    f.dgvAnswer.Rows(i).Cells(2).Value = i + 1
                    f.dgvAnswer.Rows(i).Cells(3).Value = 10 * (i + 1)
                Next
                TestKit.Click(f.btnOK)
            End Sub)
        WithList(0, Sub(list) TestKit.Click(list.btnExampleAdd))
        Assert.Equal({"시험 명을 입력하여 주세요.", "과목을 선택하여 주세요."}, TestKit.Messages)
        Dim idx = Scalar("SELECT exampleidx FROM tb_caldatia WHERE exampletitle = '" & t & "'")
        ' Ordering by key gives one entry per row, as subject:question:key:score. Question numbers
        ' restart at 1 for each subject.
        Assert.Equal(String.Format("{0}:1:1:10,{0}:2:2:20,{1}:1:3:30,{1}:2:4:40,{1}:3:5:50", Subject("사회"), Subject("국어")),
                     Scalar("SELECT string_agg(subjectidx || ':' || question || ':' || answer || ':' || score, ',' ORDER BY answer) FROM tb_caldatia_answer WHERE exampleidx = " & idx))
    End Sub

    <Fact>
    Public Sub Edit_FilledAnswersReplaced_LockedOnceMarked()
        Dim t = Title()
        Dim idx = NewExam(t)
        ' A blank score stops the save part-way: the stored answer key stays whole.
        TestKit.OnDialog(Of frmCaldaTiaRegister)(
            Sub(f)
                f.dgvAnswer.Rows(0).Cells(2).Value = 5
                ' Row 0's key is also changed to 5. The unchanged 1,2,3,4,5 checked later
                ' therefore shows that none of the failed save was kept.
                f.dgvAnswer.Rows(4).Cells(3).Value = ""
                TestKit.Click(f.btnOK)
                Assert.Equal("시험지 정답 입력에 실패하였습니다.", TestKit.LastMessage())
                ' After the refusal the dialog is still open, so Cancel closes it.
                TestKit.Click(f.btnCancel)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleMod))
        Assert.Equal("1,2,3,4,5", Scalar("SELECT string_agg(answer::text, ',' ORDER BY subjectidx, question) FROM tb_caldatia_answer WHERE exampleidx = " & idx))

        TestKit.OnDialog(Of frmCaldaTiaRegister)(
            Sub(f)
                Assert.Equal(t, f.txtExampleTitle.Text)
                ' The empty slot 02 shows the combo's placeholder text.
                Assert.Equal({"국어", "과목 선택02", "사회"}, {f.cboSubject01.Text, f.cboSubject02.Text, f.cboSubject03.Text})
                Assert.Equal(6, f.dgvAnswer.Rows.Count)
                f.dgvAnswer.Rows(0).Cells(2).Value = 5
                f.txtExampleTitle.Text = t & "수정"
                TestKit.Click(f.btnOK)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleMod))
        Assert.Equal(t & "수정", Scalar("SELECT exampletitle FROM tb_caldatia WHERE exampleidx = " & idx))
        Assert.Equal("5,2,3,4,5", Scalar("SELECT string_agg(answer::text, ',' ORDER BY subjectidx, question) FROM tb_caldatia_answer WHERE exampleidx = " & idx))

        ' Once a sheet is stored for the exam, the form opens with the answer area locked. Only
        ' the title can still change, and the key stays at five rows.
        Mark(idx, "10001", "5,2,3,4,5")
        TestKit.OnDialog(Of frmCaldaTiaRegister)(
            Sub(f)
                Assert.True(f.pnlAnswerChange.Visible)
                Assert.False(f.dgvAnswer.Enabled Or f.btnInsert.Enabled Or f.cboSubject01.Enabled Or f.nudQuestionCount01.Enabled)
                f.txtExampleTitle.Text = t
                TestKit.Click(f.btnOK)
            End Sub)
        ' OnDoubleClick is protected, so it is called through reflection. The title going back to
        ' t shows that double-clicking a row opens the same edit dialog as the modify button.
        WithList(idx, Sub(list) GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list.lvCaldaTia, {EventArgs.Empty}))
        Assert.Equal(t, Scalar("SELECT exampletitle FROM tb_caldatia WHERE exampleidx = " & idx))
        Assert.Equal(5L, Scalar("SELECT count(*) FROM tb_caldatia_answer WHERE exampleidx = " & idx))
    End Sub

    <Fact>
    Public Sub Mark_SheetsOfTwoMembers()
        Dim t = Title()
        Dim idx = NewExam(t)
        ' Each sheet file holds a MEMBER= line and a MARKS= line. A unique temp folder keeps runs
        ' apart.
        Dim scan = Path.Combine(Path.GetTempPath(), "omr-scan-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(scan)
        File.WriteAllText(Path.Combine(scan, "0001.txt"), "MEMBER=10001" & vbLf & "MARKS=1,2,3,4,5")
        File.WriteAllText(Path.Combine(scan, "0002.txt"), "MEMBER=10002" & vbLf & "MARKS=1,2,,4,13")
        File.WriteAllText(Path.Combine(scan, "0003.txt"), "MEMBER=99999" & vbLf & "MARKS=1,1,1,1,1")
        ' The mark dialog reads its sheets from this setting.
        Global.OMR_PRO.My.MySettings.Default("OMR_SCAN_FOLDER") = scan
        Dim shown As String()() = Nothing
        TestKit.OnDialog(Of frmCaldaTiaMark)(
            Sub(f)
                shown = f.lvSheet.Items.Cast(Of ListViewItem).Select(AddressOf Texts).ToArray()
                TestKit.Click(f.btnOK)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleMark))
        Assert.Equal({"0001.txt", "10001", "김", "5", "0"}, shown(0))
        ' The last two columns are the right answers and the rest. For 10002, questions 1, 2 and 4
        ' are right, and the blank and the double mark 13 make 2.
        Assert.Equal({"0002.txt", "10002", "이", "3", "2"}, shown(1))
        ' An unknown code is listed as 미등록 원생. The next two checks show it gets no marks stored
        ' and no sheet copied.
        Assert.Equal({"0003.txt", "99999", "미등록 원생", "1", "4"}, shown(2))
        ' Only the two registered members get mark rows, five each (one per question).
        Assert.Equal("10001:5,10002:5", Scalar("SELECT string_agg(membercode || ':' || n, ',' ORDER BY membercode) FROM " &
                                              "(SELECT membercode, count(*) n FROM tb_caldatia_mark WHERE exampleidx = " & idx & " GROUP BY 1) x"))
        Assert.Equal({"0001.txt", "0002.txt"}, Directory.GetFiles(SheetDir(t)).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        ' Removes the temp scan folder. The copied sheets stay in the dated folder.
        Directory.Delete(scan, True)
    End Sub

    <Fact>
    Public Sub Reset_ClearsMarksAndSheetFiles()
        Dim t = Title()
        Dim idx = NewExam(t)
        Mark(idx, "10001", "1,2,3,4,5")
        ' Sheets stored today and on an earlier day are all cleared.
        For Each folder In {SheetDir(t), SheetDir(t, 3)}
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "0001.txt"), "MEMBER=10001")
        Next
        ' Directory.GetFiles throws on a missing folder, so the check that follows also requires
        ' both folders to still exist, only emptied.
        WithList(idx, Sub(list) TestKit.Click(list.btnMarkDel))
        Assert.Equal(0L, Scalar("SELECT count(*) FROM tb_caldatia_mark WHERE exampleidx = " & idx))
        Assert.Empty(Directory.GetFiles(SheetDir(t)).Concat(Directory.GetFiles(SheetDir(t, 3))))
    End Sub

    <Fact>
    Public Sub Delete_RefusedWhileMarked_NothingLeftToMark()
        Dim idx = NewExam(Title())
        Mark(idx, "10001", "1,2,3,4,5")
        TestKit.Messages.Clear()
        ' Deleting is refused while marks exist. The exam is deleted only after the reset.
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleDel))
        Assert.Equal("초기화 진행 후 시험을 삭제하여 주세요.", TestKit.LastMessage())
        WithList(idx, Sub(list) TestKit.Click(list.btnMarkDel))
        WithList(idx, Sub(list)
                          TestKit.Click(list.btnExampleDel)
                          TestKit.OnDialog(Of frmCaldaTiaMark)(Sub(d) d.Close())   ' opens only if the deleted exam is still picked
                          ' Marking right after the delete gives the "choose an exam" message,
                          ' which shows that the deleted exam is no longer selected.
                          TestKit.Click(list.btnExampleMark)
                          ' Drops the mark-dialog handler that no dialog used, so it cannot catch
                          ' a later dialog.
                          TestKit.ForgetDialogs()
                      End Sub)
        Assert.Equal("채점 할 시험을 선택하여 주세요.", TestKit.LastMessage())
        Assert.Equal(0L, Scalar("SELECT count(*) FROM tb_caldatia WHERE exampleidx = " & idx))
        Assert.Equal(0L, Scalar("SELECT count(*) FROM tb_caldatia_answer WHERE exampleidx = " & idx))
    End Sub

    <Fact>
    Public Sub RankTable_WithAndWithoutAdjustedScores()
        Dim idx = MarkedExam()
        Dim raw = New CaldaTiaRankReport(idx, True)
        raw.CreateDocument()
        Dim rows = DirectCast(raw.gcRankTable.DataSource, DataTable).Rows.Cast(Of DataRow)
        ' Ties share a rank and the next rank skips: the two 80s are both 2 and 20 is 4. The tied
        ' pair is listed in member-code order.
        Assert.Equal({"김:160:1", "이:80:2", "최:80:2", "박:20:4"}, rows.Select(Function(r) r("MemberName") & ":" & r("TotalScore") & ":" & r("TotalRank")))
        ' The figure is the mean of each member's total over the two subjects: 160/2, 80/2, 20/2
        ' and 80/2 average to 42.5.
        Assert.Equal("42.5", raw.xlAVE.Text)                     ' means 80, 40, 10, 40
        ' The empty slot 02 leaves its column caption blank.
        Assert.Equal({"국어", "", "사회"}, {raw.grdSubject01.Caption, raw.grdSubject02.Caption, raw.grdSubject03.Caption})

        Dim std = New CaldaTiaRankReport(idx, False, True)
        std.CreateDocument()
        rows = DirectCast(std.gcRankTable.DataSource, DataTable).Rows.Cast(Of DataRow)
        ' 사회 scores 100, 50, 0, 50 have mean 50 and population SD √1250 ≈ 35.36. So 100 gives
        ' 50+10·50/35.36 ≈ 64.1 and 0 gives 35.9. The total adds raw 국어: 60+64.1 = 124.1 and
        ' 20+35.9 = 55.9.
        Assert.Equal({"10001:64.1:124.1", "10002:50:80", "10004:50:80", "10003:35.9:55.9"}, rows.Select(Function(r) r("MemberCode") & ":" & r("Score3") & ":" & r("TotalScore")))
        Assert.EndsWith("(조정점수)", std.xlExamTitle.Text)

        Dim unmarked = New CaldaTiaRankReport(NewExam(Title()), True)
        unmarked.CreateDocument()
        Assert.Equal("", unmarked.xlAVE.Text)                    ' no average of nobody

        ' Through the list's 순위표 window: names hidden, adjusted scores, preview and print.
        TestKit.OnDialog(Of frmCaldaTiaRankTable)(
            Sub(f)
                ' Preview and print are only run to completion here; their output is not checked.
                f.chkHideName.Checked = True : f.chkSTD.Checked = True
                TestKit.Click(f.btnPreview)
                TestKit.Click(f.btnPrint)
                TestKit.Click(f.btnCancel)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnRankTable))
    End Sub

    <Fact>
    Public Sub ItemAnalysis_RatesFromTheMarks()
        Dim idx = MarkedExam()
        Dim subjects As String() = Nothing
        TestKit.Messages.Clear()
        TestKit.OnDialog(Of frmCaldaTiaAnswerTable)(
            Sub(f)
                ' Only the filled slots appear, in slot order.
                subjects = f.lvSubject.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                TestKit.Click(f.btnPreview)                          ' nothing checked
                f.lvSubject.Items(0).Checked = True
                TestKit.Click(f.btnPreview)
                TestKit.Click(f.btnPrint)
                TestKit.Click(f.btnCancel)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnAnswerTable))
        Assert.Equal({"국어", "사회"}, subjects)
        ' Only one message appears, so the preview with 국어 checked went through without complaint.
        Assert.Equal({"미리보기할 과목을 선택(체크)하세요."}, TestKit.Messages)

        Dim report = New CaldaTiaAnswerReport(idx, Subject("국어"))
        report.CreateDocument()
        ' The score is the 국어 mean: (60+30+20+30)/4 = 35.
        Assert.Equal({"4", "35"}, {report.xlMemberCount.Text, report.xlScore.Text})
        ' For question 1 the marks are 1, 1, 13, 1. Three take option 1 (75%), the double mark
        ' counts for none, and no wrong option was chosen, so that cell is blank.
        Dim rows = DirectCast(report.gcAnswerTable.DataSource, DataTable).Rows
        ' Question, key, most chosen wrong option, options 1..5 (%), correct rate (%); a double mark counts for none.
        Assert.Equal("1,1,,75,0,0,0,0,75", String.Join(",", rows(0).ItemArray))
        ' For question 3 the marks are 3, blank, 1, blank. Options 1 and 3 each get 25%, so the
        ' right rate is 25% and option 1 is the most chosen wrong one.
        Assert.Equal("3,3,1,25,0,25,0,0,25", String.Join(",", rows(2).ItemArray))
    End Sub

    <Fact>
    Public Sub MemberReport_FromMemberScreenAndBatchPrint()
        Dim idx = MarkedExam()
        Dim report = New CaldaTiaMemberReport(idx, "10002")
        ' 10002's 사회 50 equals the mean, so its adjusted score is 50. The adjusted total matches
        ' the raw total: 80, with 80/2 per subject.
        Assert.Equal({"이", "10002", "상시시험", "80/40"}, {report.xlMemberName.Text, report.xlMemberCode.Text, report.xlExamDiv.Text, report.xl_1_AdjustTotal.Text})
        Assert.Equal({"국어", "사회", ""}, {report.xl_1_SubjectName01.Text, report.xl_1_SubjectName02.Text, report.xl_1_SubjectName03.Text})
        ' Subjects are packed into report positions 01 and 02, although 사회 sits in exam slot 03.
        ' 국어 30 ties 10004, so the rank is 2 of 4.
        Assert.Equal({"30", "50", "50", "2/4", "80/40", "2/4"}, {report.xl_1_MyScore01.Text, report.xl_1_MyScore02.Text, report.xl_1_Adjust02.Text,
                                                               report.xl_1_Rank01.Text, report.xl_1_MyScoreTotal.Text, report.xl_1_RankTotal.Text})
        ' The top 10% of four takers is the best one and the top 30% the best two. So 국어 gives 60
        ' and (60+30)/2 = 45, and totals give 160 and (160+80)/2 = 120, beside the mean 85.
        Assert.Equal({"35", "60", "45", "85", "160", "120"}, {report.xl_1_AVE_All_01.Text, report.xl_1_AVE_TOP10_01.Text, report.xl_1_AVE_TOP30_01.Text,
                                                            report.xl_1_AVE_All_Total.Text, report.xl_1_AVE_TOP10_Total.Text, report.xl_1_AVE_TOP30_Total.Text})
        ' Means 80, 40, 10, 40 in bands of 10; the member (40) and the average (85 / 2) both fall in band 4, drawn red.
        Assert.Equal({1.0, 2, 1}, {1, 4, 8}.Select(Function(d) report.chtBnd2.Series(0).Points(d).Values(0)))
        ' Point d counts the members whose mean divided by 10 is d. 10 goes to point 1, both 40s
        ' to point 4 and 80 to point 8.
        Assert.Equal(Color.Red, report.chtBnd2.Series(0).Points(4).Color)
        Dim cells = report.bnd3.Controls.OfType(Of DevExpress.XtraReports.UI.XRLabel).Select(Function(l) l.Text).ToList()
        Assert.Contains("♠ 사회", cells)
        Assert.Contains("75%", cells)                                ' 국어 1: three of four right

        ' The member screen: pick the member, the 상시시험 tab, the exam, 리포트 출력.
        Using f As New frmMemberInfo
            ' This path only checks that the report button runs for the selected member and exam.
            f.Show()
            f.lvMember.Items.Cast(Of ListViewItem).Single(Function(i) CStr(i.Tag) = "10002").Selected = True
            ' Controls.Find searches nested containers, because the tab control sits below the
            ' form's top level.
            Dim tabs = DirectCast(f.Controls.Find("tcExampleList", True)(0), TabControl)
            tabs.SelectedIndex = tabs.TabPages.IndexOfKey("tpCaldaTia")
            f.lvCaldaTia.Items.Cast(Of ListViewItem).Single(Function(i) CInt(i.Tag) = idx).Selected = True
            TestKit.Click(f.btnExampleReport)
        End Using

        ' The list's batch print: one report per marked member, written as PNG pages (no printer here).
        Dim printDir = Directory.CreateDirectory(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Print")).FullName
        ' Counts first-page images, compared before and after, so files left in Print by earlier
        ' runs do not matter.
        Dim printed = Function() Directory.GetFiles(printDir, "CaldaTiaMemberReport_*_p1.png").Length
        Dim before = printed()
        WithList(idx, Sub(list) TestKit.Click(list.btnTotalPrint))
        ' One report for each of the four members with marks.
        Assert.Equal(before + 4, printed())
    End Sub

    ' ------------------------------------------------------------------ rules

    <Fact>
    Public Sub Rules_GradingRanksAndAverages()
        Dim idx = MarkedExam()
        ' Row 0 is 국어 and row 1 is 사회 for member 10001. 국어 is not an adjusted subject, so its
        ' AdjScore equals its Score of 60.
        Dim rows = TestKit.Query("SELECT * FROM sp_caldatia_select_for_print_report(exampleidx => " & idx & ", membercode => '10001')").Rows
        ' Right marks earn their points; 사회 (조정점수) 100 over mean 50, SD 35.36: 50 + 10 * 50 / 35.36.
        Assert.Equal({60.0, 1, 60, 35, 60, 45}, {"Score", "Rank", "AdjScore", "AveAll", "AveTop10", "AveTop30"}.Select(Function(c) CDbl(rows(0)(c))))
        ' 100 is the top 사회 score, so its rank is 1.
        Assert.Equal({100.0, 1, 64.1}, {"Score", "Rank", "AdjScore"}.Select(Function(c) CDbl(rows(1)(c))))
        ' Top 10 % of 4 takers is the best 1, top 30 % the best 2 (160, 80).
        Assert.Equal({160.0, 1, 124.1, 85, 160, 120}, {"TotalScore", "TotalRank", "AdjTotal", "TotalAveAll", "TotalAveTop10", "TotalAveTop30"}.Select(Function(c) CDbl(rows(0)(c))))
        ' One taker: SD 0 gives the adjusted score 50.
        Dim one = NewExam(Title())
        ' 10003 gets both 사회 keys right for 100. The 50 therefore does not follow from the raw
        ' score.
        Mark(one, "10003", "1,1,1,4,5")
        Assert.Equal(50.0, CDbl(Scalar("SELECT ""Score3"" FROM sp_caldatia_std_select_for_print_ranktable(exampleidx => " & one & ")")))
    End Sub
End Class
