' Regular exams (정시시험) through the program's own forms and reports against the server stand-in: the list from
' the main window, register/edit with answer key, marking scanned sheets, reset, delete, the rank table, the
' item analysis and the member report; then the rules the academy procedures compute.
Imports System.IO
Imports OMR_PRO

Public Class RegularTests
    Implements IClassFixture(Of RegularTests.Academy)

    ''' <summary>One academy: regular-exam subjects of the three types, two 공무원 job series, four members.</summary>
    Public Class Academy
        ''' <summary>
        ''' scoretf marks the subjects whose scores are also adjusted, as the adjusted-score test
        ''' shows for 형법, 형사소송법 and 경찰학개론 of type 0; the two series belong to type 2, and members
        ''' 20001 to 20004 are the examinees the helpers mark.
        ''' </summary>
        Public Sub New()
            TestKit.NewAcademy()
            TestKit.Query("INSERT INTO tb_regular_example_subject (subjectname, subjectcode, exampletype, scoretf) VALUES " &
                "('한국사','01',0,false),('영어','02',0,false),('형법','03',0,true),('형사소송법','04',0,true),('경찰학개론','05',0,true)," &
                "('형법','01',1,false),('형사소송법','02',1,false),('경찰학개론','03',1,false),('수사','04',1,false),('행정법','05',1,false)," &
                "('국어','01',2,false),('영어','02',2,false),('한국사','03',2,false),('행정법','04',2,true),('행정학','05',2,true),('사회','06',2,true);" &
                "INSERT INTO tb_regular (regularname, regularcode, exampletype) VALUES ('일반행정','01',2),('세무','02',2);" &
                "INSERT INTO tb_member (membercode, membername, membersex) VALUES " &
                "('20001','김','남자'),('20002','이','여자'),('20003','박','남자'),('20004','최','여자');")
        End Sub
    End Class

    Public Sub New(academy As Academy)
    End Sub

    ' ------------------------------------------------------------------ helpers

    Private Shared Function Subjects(type As Integer) As Integer()
        ' Ordered by subjectcode, so position i is the type's subject with the (i+1)th code, which
        ' the tests rely on when they pick s(0), s(1) and so on.
        Return TestKit.Query("SELECT subjectidx FROM tb_regular_example_subject WHERE exampletype = " & type & " ORDER BY subjectcode") _
            .Rows.Cast(Of DataRow).Select(Function(r) CInt(r(0))).ToArray()
    End Function

    Private Shared Function Title() As String
        ' An eight-hex-digit GUID slice keeps titles apart across tests sharing the academy, so
        ' lookups by title and the dated sheet folders do not collide.
        Return "정시" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>An exam with two questions per subject: keys 1 and 2, 50 points each.</summary>
    Private Shared Function NewExam(type As Integer, examTitle As String, ParamArray subjectIdx() As Integer) As Integer
        ' Subject indexes fill the named slots in the order given: subjects 7 and 12 give
        ' subjectidx01 => 7, subjectidx02 => 12.
        Dim slots = String.Join(", ", subjectIdx.Select(Function(s, i) String.Format("subjectidx{0:00} => {1}", i + 1, s)))
        Dim idx = CInt(TestKit.Query(String.Format("SELECT sp_regular_example_insert_update(exampleidx => 0, exampletype => {0}, exampletitle => '{1}', {2})",
                                                   type, examTitle, slots)).Rows(0)(0))
        ' The cross join of the subject array with questions 1 and 2 calls the answer procedure
        ' once per pair, storing answer q worth 50 points, so each subject's key reads 1,2 and its
        ' full mark is 100; count folds the calls into one row.
        TestKit.Query(String.Format("SELECT count(sp_regular_example_answer_insert(exampleidx => {0}, question => q, subjectidx => s, answer => q, score => 50)) " &
                                    "FROM unnest(ARRAY[{1}]) s, generate_series(1, 2) q", idx, String.Join(",", subjectIdx)))
        Return idx
    End Function

    ''' <summary>Stores one sheet as the marking window does.</summary>
    Private Shared Sub Mark(idx As Integer, member As String, series As String, marks As String)
        ' marks lists two answers per subject in slot order, comma-separated, with empty entries
        ' for unanswered questions; series is the series code, empty for exam types without
        ' series.
        TestKit.Query(String.Format("SELECT count(sp_regular_example_mark_insert(exampleidx => {0}, membercode => '{1}', regularcode => '{2}', marks => '{3}'))",
                                    idx, member, series, marks))
    End Sub

    ''' <summary>Opens the list from the main window's 정시시험 button and selects the exam.</summary>
    Private Shared Sub WithList(idx As Integer, action As Action(Of frmRegularExampleList))
        TestKit.WithMain(Sub(main)
                             TestKit.Click(main.tsbRegularExample)
                             Dim list = main.MdiChildren.OfType(Of frmRegularExampleList).Single()
                             ' An idx of 0 leaves the list with nothing selected.
                             If idx > 0 Then list.lvRegularExample.Items.Cast(Of ListViewItem).Single(Function(i) CInt(i.Tag) = idx).Selected = True
                             action(list)
                         End Sub)
    End Sub

    Private Shared Function SheetFolder(ParamArray sheets() As String) As String
        ' Each call gets a fresh temp folder with sheets named 0001.txt, 0002.txt in order, and
        ' the scan-folder setting is pointed at it; the caller deletes the folder.
        Dim dir = Path.Combine(Path.GetTempPath(), "omr-scan-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(dir)
        For i = 0 To sheets.Length - 1
            File.WriteAllText(Path.Combine(dir, String.Format("{0:0000}.txt", i + 1)), sheets(i))
        Next
        Global.OMR_PRO.My.MySettings.Default("OMR_SCAN_FOLDER") = dir
        Return dir
    End Function

    ''' <summary>Reports printed so far (the print stand-in writes their pages into Print next to the program).</summary>
    Private Shared Function PrintCount(report As String) As Integer
        Dim dir = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Print")
        ' Only page-one images are counted, so a report counts once however many pages it has; a
        ' missing folder means nothing printed yet.
        Return If(Directory.Exists(dir), Directory.GetFiles(dir, report & "_*_p1.png").Length, 0)
    End Function

    ''' <summary>Closes the preview windows left open and returns how many there were.</summary>
    Private Shared Function ClosePreviews() As Integer
        ' Matching the exact type Form leaves out the program's own windows, which are subclasses,
        ' so only plain preview forms are closed.
        Dim previews = Application.OpenForms.Cast(Of Form).Where(Function(f) f.GetType() Is GetType(Form)).ToList()
        previews.ForEach(Sub(f) f.Close())
        Return previews.Count
    End Function

    Private Shared Function SheetDir(examTitle As String, Optional daysAgo As Integer = 0) As String
        ' Sheet folders are named yyyyMMdd_title under Ex_Answer_Sheet; daysAgo dates the folder
        ' that many days back.
        Return Path.Combine(Application.StartupPath, "Ex_Answer_Sheet", Today.AddDays(-daysAgo).ToString("yyyyMMdd") & "_" & examTitle)
    End Function

    Private Shared Function PoliceExam(examTitle As String) As Integer
        ' 20001 and 20003 are the men here and 20002 the woman, 20004 does not sit it; 20001 and
        ' 20002 leave 경찰학개론 blank and 20003 leaves 형사소송법 blank.
        Dim s = Subjects(0)
        Dim idx = NewExam(0, examTitle, s(0), s(1), s(2), s(3), s(4))
        Mark(idx, "20001", "", "1,2,1,2,1,2,1,2,,")        ' 한국사 영어 형법 형사소송법: 100 100 100 100
        Mark(idx, "20002", "", "1,2,1,3,1,,1,3,,")         ' 한국사 영어 형법 형사소송법: 100 50 50 50
        Mark(idx, "20003", "", "2,2,1,2,1,3,,,1,2")        ' 한국사 영어 형법 경찰학개론: 50 100 50 100
        Return idx
    End Function

    Private Shared Function OfficialExam(examTitle As String) As Integer
        Dim s = Subjects(2)
        Dim idx = NewExam(2, examTitle, s(0), s(1), s(2), s(3), s(4), s(5))
        ' Subjects run 국어, 영어, 한국사, 행정법, 행정학, 사회; series 01 is taken by 20001 and 20002 (both
        ' leave 사회 blank), series 02 by 20003 and 20004 (both leave 행정학 blank), so every total is
        ' over five subjects.
        Mark(idx, "20001", "01", "1,2,1,2,1,3,1,2,1,2,,")  ' 450
        Mark(idx, "20002", "01", "1,3,1,2,1,2,1,3,2,2,,")  ' 350
        Mark(idx, "20003", "02", "1,2,1,2,1,2,1,2,,,1,3")  ' 450
        Mark(idx, "20004", "02", "2,2,1,3,1,2,13,2,,,1,2") ' 350
        Return idx
    End Function

    ' ------------------------------------------------------------------ jobs

    <Fact>
    Public Sub ListAndSearch_FromMainWindow()
        Dim t = Title()
        Dim idx = NewExam(2, t, Subjects(2)(0), Subjects(2)(5))
        WithList(0, Sub(list)
                        Assert.Equal("정시시험 관리", list.Text)
                        Dim row = list.lvRegularExample.Items.Cast(Of ListViewItem).Single(Function(i) CInt(i.Tag) = idx)
                        ' A row reads the title, the type name (공무원 for type 2), the chosen
                        ' subjects joined by a comma, and the registration date.
                        Assert.Equal({t, "공무원", "국어, 사회", Today.ToString("yyyy-MM-dd")}, row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text))
                        list.txtSearch.Text = "사회"
                        ' A subject name as search text still finds the exam.
                        TestKit.Click(list.btnSearch)
                        Assert.Contains(list.lvRegularExample.Items.Cast(Of ListViewItem), Function(i) CInt(i.Tag) = idx)
                        list.txtSearch.Text = t & "없음"
                        TestKit.Click(list.btnSearch)
                        Assert.Empty(list.lvRegularExample.Items)
                        ' A search with no match empties the list and reports 0 in the status bar.
                        Assert.Equal("0건 검색", list.ToolStripStatusLabel1.Text)
                    End Sub)
    End Sub

    <Fact>
    Public Sub Register_EachType_WithAnswerKey()
        For type = 0 To 2
            ' kind copies the loop value for the handler lambda.
            Dim t = Title(), kind = type
            TestKit.Messages.Clear()
            TestKit.OnDialog(Of frmRegularExampleRegister)(
                Sub(f)
                    f.rdoType1.Checked = (kind = 0) : f.rdoType2.Checked = (kind = 1) : f.rdoType3.Checked = (kind = 2)
                    ' The subject lists follow the type: the placeholder, then the type's subjects.
                    Assert.Equal({"한국사", "형법", "국어"}(kind), f.cboSubject01.Items(1).ToString())
                    Assert.Equal(Subjects(kind).Length + 1, f.cboSubject01.Items.Count)
                    ' The insert without a title and the next one without a subject give the two
                    ' messages checked after the dialog.
                    TestKit.Click(f.btnInsert)                       ' no title
                    f.txtExampleTitle.Text = t
                    TestKit.Click(f.btnInsert)                       ' no subject
                    f.cboSubject01.SelectedIndex = 1
                    f.cboSubject03.SelectedIndex = 2
                    TestKit.Click(f.btnInsert)
                    ' Two chosen subjects give 20 question rows each plus the grid's new-row line.
                    Assert.Equal(41, f.dgvAnswer.Rows.Count)
                    For i = 0 To 39
                        f.dgvAnswer.Rows(i).Cells(2).Value = i Mod 5 + 1
                    Next
                    TestKit.Click(f.btnOK)
                End Sub)
            WithList(0, Sub(list) TestKit.Click(list.btnExampleAdd))
            Assert.Equal({"시험 명을 입력하여 주세요.", "1개 이상의 과목을 선택하여 주세요."}, TestKit.Messages)
            Dim exam = TestKit.Query("SELECT exampletype, subjectidx01, subjectidx02, subjectidx03, exampleidx FROM tb_regular_example WHERE exampletitle = '" & t & "'").Rows(0)
            ' Slot 2, left empty, reads back as 0; and since 20 is a multiple of 5 the answer
            ' pattern restarts with each subject, so grid row 20 holds 1 and is question 1 of the
            ' second subject, where (1 - 1) % 5 + 1 is also 1.
            Assert.Equal({type, Subjects(type)(0), 0, Subjects(type)(1)}, {exam(0), exam(1), exam(2), exam(3)}.Select(Function(x) CInt(x)))
            ' Grid row i held answer i Mod 5 + 1; every subject has 20 questions.
            Assert.Equal(40L, Scalar("SELECT count(*) FROM tb_regular_example_answer WHERE answer = (question - 1) % 5 + 1 AND exampleidx = " & exam(4).ToString))
        Next
    End Sub

    <Fact>
    Public Sub Edit_FilledAnswersReplaced_LockedOnceMarked()
        Dim s = Subjects(1), t = Title()
        Dim idx = NewExam(1, t, s(0), s(1))
        ' A blank score stops the save part-way: the stored answer key stays whole.
        TestKit.OnDialog(Of frmRegularExampleRegister)(
            Sub(f)
                ' Answer 1 is changed first so the unchanged key checked below proves that change
                ' was not kept either.
                f.dgvAnswer.Rows(0).Cells(2).Value = 4
                f.dgvAnswer.Rows(3).Cells(3).Value = ""
                TestKit.Click(f.btnOK)
                Assert.Equal("시험지 정답 입력에 실패하였습니다.", TestKit.LastMessage())
                TestKit.Click(f.btnCancel)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleMod))
        Assert.Equal("1,2,1,2", Scalar("SELECT string_agg(answer::text, ',' ORDER BY subjectidx, question) FROM tb_regular_example_answer WHERE exampleidx = " & idx))

        TestKit.OnDialog(Of frmRegularExampleRegister)(
            Sub(f)
                Assert.True(f.rdoType2.Checked)
                Assert.Equal(t, f.txtExampleTitle.Text)
                Assert.Equal(s(1), CInt(DirectCast(f.cboSubject02.SelectedItem, NControlLibrary3.CodeItems).CodeData))
                ' The selected combo item's CodeData holds the subject index.
                Assert.Equal(5, f.dgvAnswer.Rows.Count)              ' 2 + 2 stored questions and the new row
                f.dgvAnswer.Rows(0).Cells(2).Value = 4
                f.txtExampleTitle.Text = t & "수정"
                TestKit.Click(f.btnOK)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleMod))
        Assert.Equal(t & "수정", Scalar("SELECT exampletitle FROM tb_regular_example WHERE exampleidx = " & idx))
        ' Only the edited first answer differs, 1 becoming 4; the rest of the key is written back
        ' with the same values.
        Assert.Equal("4,2,1,2", Scalar("SELECT string_agg(answer::text, ',' ORDER BY subjectidx, question) FROM tb_regular_example_answer WHERE exampleidx = " & idx))

        ' Once marks exist the dialog locks: the change panel shows and the grid, subject combos,
        ' insert button and type choice are disabled.
        Mark(idx, "20001", "", "4,2,1,2")
        TestKit.OnDialog(Of frmRegularExampleRegister)(
            Sub(f)
                Assert.True(f.pnlAnswerChange.Visible)
                Assert.False(f.dgvAnswer.Enabled Or f.btnInsert.Enabled Or f.cboSubject01.Enabled Or f.rdoType1.Enabled)
                TestKit.Click(f.btnCancel)
            End Sub)
        ' ListView has no public way to raise DoubleClick, so the protected OnDoubleClick is
        ' invoked through reflection on the selected exam.
        WithList(idx, Sub(list) GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(list.lvRegularExample, {EventArgs.Empty}))
    End Sub

    <Fact>
    Public Sub Mark_SheetsOfTwoSeries()
        Dim s = Subjects(2), t = Title()
        Dim idx = NewExam(2, t, s(0), s(1))
        ' Each sheet is key=value lines; the third member code is not registered.
        Dim scan = SheetFolder("MEMBER=20001" & vbLf & "SERIES=01" & vbLf & "MARKS=1,2,1,3",
                               "MEMBER=20004" & vbLf & "SERIES=02" & vbLf & "MARKS=1,2,,",
                               "MEMBER=99999" & vbLf & "SERIES=01" & vbLf & "MARKS=1,2,1,2")
        Dim shown As String()() = Nothing
        TestKit.OnDialog(Of frmRegularExampleMark)(
            Sub(f)
                shown = f.lvSheet.Items.Cast(Of ListViewItem).Select(Function(i) i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(x) x.Text).ToArray()).ToArray()
                TestKit.Click(f.btnOK)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleMark))
        ' Columns are file, member code, name, series, right answers and remaining questions:
        ' 1,2,1,3 against key 1,2,1,2 gives 3 and 1, and 1,2,, gives 2 and 2.
        Assert.Equal({"0001.txt", "20001", "김", "01", "3", "1"}, shown(0))
        Assert.Equal({"0002.txt", "20004", "최", "02", "2", "2"}, shown(1))
        Assert.Equal({"0003.txt", "99999", "미등록 원생", "01", "4", "0"}, shown(2))
        ' Only registered members and only answered questions are stored: 20001 has 4 mark rows,
        ' 20004 only 2 for its filled subject.
        Assert.Equal("20001:01:4,20004:02:2", Scalar("SELECT string_agg(membercode || ':' || regularcode || ':' || n, ',' ORDER BY membercode) FROM " &
                                                   "(SELECT membercode, regularcode, count(*) n FROM tb_regular_example_mark WHERE exampleidx = " & idx & " GROUP BY 1, 2) x"))
        ' Only the two registered sheets are kept in today's sheet folder for the exam.
        Assert.Equal({"0001.txt", "0002.txt"}, Directory.GetFiles(SheetDir(t)).Select(Function(f) Path.GetFileName(f)).OrderBy(Function(f) f))
        Directory.Delete(scan, True)
        Directory.Delete(SheetDir(t), True)
    End Sub

    <Fact>
    Public Sub Reset_ClearsMarksAndSheetFiles()
        Dim t = Title()
        Dim idx = NewExam(2, t, Subjects(2)(0))
        Mark(idx, "20001", "01", "1,2")
        ' Sheets stored today and on an earlier day are all cleared.
        For Each folder In {SheetDir(t), SheetDir(t, 3)}
            Directory.CreateDirectory(folder)
            File.WriteAllText(Path.Combine(folder, "0001.txt"), "MEMBER=20001")
        Next
        ' Reset must clear both folders, today's and the one dated three days back, so it cannot
        ' be limited to today's date.
        WithList(idx, Sub(list) TestKit.Click(list.btnMarkDel))
        Assert.Equal(0L, Scalar("SELECT count(*) FROM tb_regular_example_mark WHERE exampleidx = " & idx))
        Assert.Empty(Directory.GetFiles(SheetDir(t)).Concat(Directory.GetFiles(SheetDir(t, 3))))
        ' Delete without recursion succeeds only on an empty folder, and the folders themselves
        ' are still there after reset.
        Directory.Delete(SheetDir(t))
        Directory.Delete(SheetDir(t, 3))
    End Sub

    <Fact>
    Public Sub Delete_RefusedWhileMarked()
        Dim idx = NewExam(2, Title(), Subjects(2)(0))
        Mark(idx, "20001", "01", "1,2")
        TestKit.Messages.Clear()
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleDel))
        ' With marks stored the delete is refused with the reset-first message; once the marks are
        ' removed the same click deletes the exam and its answer key.
        Assert.Equal("초기화 진행 후 시험을 삭제하여 주세요.", TestKit.LastMessage())
        TestKit.Query("DELETE FROM tb_regular_example_mark WHERE exampleidx = " & idx)
        WithList(idx, Sub(list) TestKit.Click(list.btnExampleDel))
        Assert.Equal(0L, Scalar("SELECT count(*) FROM tb_regular_example WHERE exampleidx = " & idx))
        Assert.Equal(0L, Scalar("SELECT count(*) FROM tb_regular_example_answer WHERE exampleidx = " & idx))
    End Sub

    <Fact>
    Public Sub RankTable_BySexAndBySeries()
        Dim police = PoliceExam(Title()), official = OfficialExam(Title())
        Dim men = New RegularExampleRankReport(police, 0, "", True, "남자")
        men.CreateDocument()
        Dim rows = DirectCast(men.gcRankTable.DataSource, DataTable).Rows.Cast(Of DataRow)
        ' Among the men, 20001 (average 100) ranks above 20003 (average 75).
        Assert.Equal({"20001:1", "20003:2"}, rows.Select(Function(r) r("MemberCode") & ":" & r("TotalRank")))
        Assert.Equal("2", men.xlMemberCount.Text)
        Assert.Equal("87.5", men.xlAVE.Text)                    ' averages 100 and 75

        Dim s = Subjects(1)
        Dim unmarked = New RegularExampleRankReport(NewExam(1, Title(), s(0), s(1)), 1, "", True, "")
        unmarked.CreateDocument()
        Assert.Equal("", unmarked.xlAVE.Text)                   ' no average of nobody

        Dim tax = New RegularExampleRankReport(official, 2, "02", False, "")
        tax.CreateDocument()
        rows = DirectCast(tax.gcRankTable.DataSource, DataTable).Rows.Cast(Of DataRow)
        ' Series 02 holds only 20003 and 20004, ranked 1 and 2 by totals 450 and 350.
        Assert.Equal({"20003:450:1", "20004:350:2"}, rows.Select(Function(r) r("MemberCode") & ":" & r("TotalScore") & ":" & r("TotalRank")))

        ' Through the list: the window offers the exam's series; none or two checked give the program's message.
        TestKit.Messages.Clear()
        ClosePreviews()
        Dim series As String() = Nothing, printed = PrintCount("RegularExampleRankReport")
        TestKit.OnDialog(Of frmRegularExampleRankTable)(
            Sub(f)
                series = f.lvRegular.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & i.Tag.ToString()).ToArray()
                ' Print with nothing checked and preview with two checked each give the one-series
                ' message; with one left checked, preview opens one window and print adds one
                ' report.
                TestKit.Click(f.btnPrint)
                f.lvRegular.Items(0).Checked = True : f.lvRegular.Items(1).Checked = True
                TestKit.Click(f.btnPreview)
                f.lvRegular.Items(0).Checked = False
                TestKit.Click(f.btnPreview)
                TestKit.Click(f.btnPrint)
                TestKit.Click(f.btnCancel)
            End Sub)
        WithList(official, Sub(list) TestKit.Click(list.btnRankTable))
        Assert.Equal({"일반행정01", "세무02"}, series)
        Assert.Equal({"하나의 직렬만 선택하여 주세요.", "하나의 직렬만 선택하여 주세요."}, TestKit.Messages)
        ' Exactly one preview window came from the single valid preview.
        Assert.Equal(1, ClosePreviews())
        Assert.Equal(printed + 1, PrintCount("RegularExampleRankReport"))
    End Sub

    <Fact>
    Public Sub ItemAnalysis_RatesFromTheMarks()
        Dim idx = OfficialExam(Title())
        ClosePreviews()
        Dim names As String() = Nothing, printed = PrintCount("RegularExampleAnswerReport")
        TestKit.OnDialog(Of frmRegularExampleAnswerTable)(
            Sub(f)
                names = f.lvSubject.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray()
                ' Item 3 is 행정법, the fourth subject by code.
                f.lvSubject.Items(3).Checked = True
                TestKit.Click(f.btnPreview)
                TestKit.Click(f.btnPrint)
                TestKit.Click(f.btnCancel)
            End Sub)
        WithList(idx, Sub(list) TestKit.Click(list.btnAnswerTable))
        Assert.Equal({"국어", "영어", "한국사", "행정법", "행정학", "사회"}, names)
        Assert.Equal(1, ClosePreviews())
        Assert.Equal(printed + 1, PrintCount("RegularExampleAnswerReport"))

        Dim report = New RegularExampleAnswerReport(idx, Subjects(2)(3))    ' 행정법: marks 1/2, 1/3, 1/2, 13/2
        report.CreateDocument()
        Assert.Equal("4", report.xlMemberCount.Text)
        ' 행정법 scores are 100, 50, 100 and 50, a mean of 75.
        Assert.Equal("75", report.xlScore.Text)
        ' Question 1: three of four marked 1 and one marked 13, so option 1 is 75% and no wrong
        ' option is most chosen; question 2: marks 2,3,2,2 give 75% and 25%, with 3 the most
        ' chosen wrong.
        Dim rows = DirectCast(report.gcAnswerTable.DataSource, DataTable).Rows
        ' Question, key, most chosen wrong option, options 1..5 (%), correct rate (%); a double mark counts for none.
        Assert.Equal("1,1,,75,0,0,0,0,75", String.Join(",", rows(0).ItemArray))
        Assert.Equal("2,2,3,0,75,25,0,0,75", String.Join(",", rows(1).ItemArray))
    End Sub

    <Fact>
    Public Sub MemberReport_FromMemberScreenAndBatchPrint()
        Dim idx = OfficialExam(Title())
        ' Member 20004 took series 02 and left 행정학 blank, so its five scores skip that subject and
        ' 350 over five subjects shows as 350/70; 2/2 is its rank within series 02.
        Dim report = New RegularExampleMemberReport(2, idx, "20004")
        Assert.Equal("세무", report.xlDiv.Text)
        Assert.Equal({"50", "50", "100", "50", "100"}, {report.xl_1_MyScore01.Text, report.xl_1_MyScore02.Text, report.xl_1_MyScore03.Text, report.xl_1_MyScore04.Text, report.xl_1_MyScore05.Text})
        Assert.Equal("350/70", report.xl_1_MyScoreTotal.Text)
        Assert.Equal("2/2", report.xl_1_RankTotal.Text)
        ' The fourth and fifth shown subjects, 행정법 and 사회, are adjusted at 50 plus 10 per SD: 행정법
        ' scores 100,50,100,50 (mean 75, SD 25) put 50 at 40, and 사회 takers 50 and 100 put 100 at
        ' 60.
        Assert.Equal({"40", "60"}, {report.xl_1_Adjust04.Text, report.xl_1_Adjust05.Text})
        ' 국어 averages (100+50+100+50)/4 = 75 and the totals average (450+350+450+350)/4 = 400.
        Assert.Equal({"75", "100", "400"}, {report.xl_1_AVE_All_01.Text, report.xl_1_AVE_TOP10_01.Text, report.xl_1_AVE_All_Total.Text})
        ' Means over 5 subjects in bands of 10: the member's 350 in band 7 (green), the average 400 in band 8 (red).
        Assert.Equal({Color.Green, Color.Red}, {7, 8}.Select(Function(d) report.chtBnd2.Series(0).Points(d).Color))
        Assert.Contains("350/70", {report.Score1_6.Text, report.Score2_6.Text, report.Score3_6.Text, report.Score4_6.Text, report.Score5_6.Text, report.Score6_6.Text})

        ClosePreviews()
        ' The member screen: pick the member, tab 정시시험, 리포트 출력.
        Using f As New frmMemberInfo
            f.Show()
            f.lvMember.Items.Cast(Of ListViewItem).Single(Function(i) CStr(i.Tag) = "20004").Selected = True
            Dim tabs = DirectCast(f.Controls.Find("tcExampleList", True)(0), TabControl)
            ' The 정시시험 tab is selected by key before its exam list is read for the picked member.
            tabs.SelectedIndex = tabs.TabPages.IndexOfKey("tpRegularExample")
            Dim row = f.lvRegularExample.Items.Cast(Of ListViewItem).Single(Function(i) CInt(i.Tag) = idx)
            Assert.Equal("공무원", row.Text)
            row.Selected = True
            TestKit.Click(f.btnExampleReport)
        End Using
        Assert.Equal(1, ClosePreviews())

        ' The list's batch print: one report per marked member.
        Dim printed = PrintCount("RegularExampleMemberReport")
        WithList(idx, Sub(list) TestKit.Click(list.btnTotalPrint))
        ' All four members have marks, so the batch print adds four reports.
        Assert.Equal(printed + 4, PrintCount("RegularExampleMemberReport"))
    End Sub

    ' ------------------------------------------------------------------ rules

    <Fact>
    Public Sub Grading_RightMarksEarnTheirPoints_BlankSubjectsAreNotTaken()
        Dim idx = OfficialExam(Title())
        Dim r = TestKit.Query("SELECT * FROM sp_regular_example_select_for_print_report(exampleidx => " & idx & ", membercode => '20004', exampletype => 2)").Rows(0)
        ' 국어 2,2 (50) 영어 1,3 (50) 한국사 1,2 (100) 행정법 13,2 (a double mark is wrong: 50), 행정학 blank, 사회 1,2 (100)
        Assert.Equal({50.0, 50, 100, 50, 100, 350, 70}, {r("Score1"), r("Score2"), r("Score3"), r("Score4"), r("Score5"), r("ScoreTotal"), r("ScoreAve")}.Select(Function(x) CDbl(x)))
        ' The blank 행정학 is dropped and later subjects move up, so slot 5 holds 사회, the sixth
        ' subject by code.
        Assert.Equal(Subjects(2)(5), CInt(r("SubjectIdx05")))
        Assert.Equal(5, CInt(r("SubjectCount")))
        Assert.Equal(2, CInt(r("QuestionCount5")))
        ' No mark rows exist for the blank subject, so it is not stored as taken at all.
        Assert.Equal(0L, Scalar("SELECT count(*) FROM tb_regular_example_mark WHERE exampleidx = " & idx & " AND membercode = '20004' AND subjectidx = " & Subjects(2)(4)))
    End Sub

    <Fact>
    Public Sub Ranking_TiesShareARank_WithinSeriesAndSex()
        Dim idx = OfficialExam(Title())
        Dim rank = Function(series As String, sex As String) String.Join(",", TestKit.Query(String.Format(
            "SELECT * FROM sp_regular_example_score_select_for_print_ranktable(exampleidx => {0}, exampletype => 2, regularcode => '{1}', sex => '{2}')", idx, series, sex)) _
            .Rows.Cast(Of DataRow).Select(Function(r) r("MemberCode") & "=" & r("TotalRank") & "/" & r("MemberCount")))
        ' Ties share a rank and the next rank skips: totals 450, 450, 350, 350 give 1, 1, 3, 3 out
        ' of 4.
        Assert.Equal("20001=1/4,20003=1/4,20002=3/4,20004=3/4", rank("", ""))
        Assert.Equal("20003=1/2,20004=2/2", rank("02", ""))
        ' The women 20002 and 20004 both total 350, so both rank 1 of 2.
        Assert.Equal("20002=1/2,20004=1/2", rank("", "여자"))
        ' The 공무원 member report ranks a member in his own series, subject by subject too.
        Dim row = TestKit.Query("SELECT * FROM sp_regular_example_rank_for_print_report(exampleidx => " & idx & ", membercode => '20002', subjectidx1 => " &
                                Subjects(2)(0) & ", subjectidx2 => " & Subjects(2)(1) & ")").Rows(0)
        ' 20002 sits series 01 with 20001: 국어 50 against 100 ranks 2 and 영어 100 ties at 1; the
        ' next five values count the ranked members, 2 for each subject passed, and unused slots
        ' give 0.
        Assert.Equal("2,1,0,0,0,2,2,0,0,0", String.Join(",", row.ItemArray))
    End Sub

    <Fact>
    Public Sub AdjustedScores_OnlyForSubjectsMarkedSo()
        Dim idx = PoliceExam(Title())
        ' 형법 (조정점수): 100, 50, 50 -> mean 66.67, SD 23.57: 64.14, 42.93; 형사소송법: 100 and 50 -> 60 and 40;
        ' 경찰학개론: one examinee -> SD 0 -> 50. 한국사 and 영어 are not adjusted.
        Dim std = Function(member As String) String.Join(",", TestKit.Query("SELECT ""StdScore3"", ""StdScore4"", ""StdScore5"" FROM sp_regular_example_select_for_print_report(exampleidx => " &
                                                                            idx & ", membercode => '" & member & "', exampletype => 0)").Rows(0).ItemArray)
        ' 20001 took 형법 and 형사소송법 in slots 3 and 4 and has no fifth adjusted subject, so slot 5 is
        ' 0.
        Assert.Equal("64.14,60,0", std("20001"))
        Assert.Equal("42.93,40,0", std("20002"))
        ' 20003 left 형사소송법 blank, so slot 4 holds 경찰학개론, the lone taker at 50, and slot 5 is again
        ' 0.
        Assert.Equal("42.93,50,0", std("20003"))
        Dim report = New RegularExampleMemberReport(0, idx, "20001")
        ' 324.14 over 4 subjects is 81.035, shown as 81.
        Assert.Equal("324.14/81", report.xl_1_AdjustTotal.Text)     ' 100 + 100 + 64.14 + 60, over 4 subjects
    End Sub
End Class
