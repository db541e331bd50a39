' Settings (환경설정) through frmConfig and its four dialogs: always-exam subjects, regular-exam subjects, job series and
' member groups; each list adds, edits, refuses with the program's messages and deletes after the confirmation.
Imports OMR_PRO

''' <summary>
''' All tests share one Academy. Each test works on a different list, and the rules test clears the
''' tables it fills.
''' </summary>
Public Class ConfigTests
    Implements IClassFixture(Of ConfigTests.Academy)

    Public Class Academy
        Public Sub New()
            TestKit.NewAcademy()
        End Sub
    End Class

    Public Sub New(academy As Academy)
    End Sub

    ' ------------------------------------------------------------------ helpers

    ''' <summary>frmConfig with entry 0..3 of its left list chosen.</summary>
    Private Shared Function OpenConfig(entry As Integer) As frmConfig
        ' The form is shown before its list entry is selected. Messages are cleared after the
        ' selection, so each test compares only the messages its own clicks raise.
        Dim f As New frmConfig
        f.Show()
        f.lvConfig.Items(entry).Selected = True
        TestKit.Messages.Clear()
        Return f
    End Function

    ''' <summary>Clicks button; on the dialog T it opens, runs fill and presses OK (then its cancel button if refused).</summary>
    Private Shared Sub Save(Of T As Form)(button As Object, fill As Action(Of T))
        ' The handler presses the dialog's accept button. A refused save leaves DialogResult not
        ' OK and the dialog still open, so the cancel button closes it, and each refusal adds only
        ' its message.
        TestKit.OnDialog(Of T)(Sub(d)
                                   fill(d)
                                   TestKit.Click(d.AcceptButton)
                                   If d.DialogResult <> DialogResult.OK Then TestKit.Click(d.CancelButton)
                               End Sub)
        ' The handler is registered before the click that opens the dialog.
        TestKit.Click(button)
    End Sub

    ''' <summary>The rows of a list, columns joined with "|".</summary>
    Private Shared Function Rows(list As ListView) As String()
        Return list.Items.Cast(Of ListViewItem).Select(Function(i) String.Join("|", i.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text))).ToArray()
    End Function

    Private Shared Sub Pick(list As ListView, row As String)
        ' Array.IndexOf gives -1 for a missing row, and Items(-1) throws, so Pick fails at once on
        ' a wrong row text.
        list.Items(Array.IndexOf(Rows(list), row)).Selected = True
    End Sub

    ''' <summary>Deletes the row with the list's 삭제 button: answered No it stays, answered Yes it goes.</summary>
    Private Shared Sub DeleteAfterConfirmation(button As Object, list As ListView, row As String)
        Pick(list, row)
        ' Each click takes one queued answer. Both clicks show the same confirmation, which is why
        ' every expected message list ends with it twice.
        TestKit.Answers.Enqueue(MsgBoxResult.No)
        TestKit.Click(button)
        Assert.Contains(row, Rows(list))
        TestKit.Answers.Enqueue(MsgBoxResult.Yes)
        TestKit.Click(button)
        Assert.DoesNotContain(row, Rows(list))
    End Sub

    ' ------------------------------------------------------------------ jobs

    <Fact>
    Public Sub AlwaysSubjects_AddEditRefuseDelete()
        Using f = OpenConfig(0)
            ' A name of a single space is refused with the same message as an empty one.
            Save(Of frmAlwaysSubject)(f.btnAlwaysSubjectAdd, Sub(d) d.txtSubjectName.Text = " ")
            Save(Of frmAlwaysSubject)(f.btnAlwaysSubjectAdd, Sub(d)
                                                                 d.txtSubjectName.Text = "국어"
                                                                 d.chkScore.Checked = True
                                                             End Sub)
            ' A second 국어 is refused as already registered, so the list keeps one 국어.
            Save(Of frmAlwaysSubject)(f.btnAlwaysSubjectAdd, Sub(d) d.txtSubjectName.Text = "국어")
            Pick(f.lvAlwaysSubject, "국어")
            Save(Of frmAlwaysSubject)(f.btnAlwaysSubjectMod, Sub(d)
                                                                 ' The edit dialog opens with the stored name and the
                                                                 ' checkbox state loaded.
                                                                 Assert.Equal({"과목 수정", "국어", "True"}, {d.Text, d.txtSubjectName.Text, CStr(d.chkScore.Checked)})
                                                                 d.txtSubjectName.Text = "문학"
                                                             End Sub)
            Assert.Equal({"문학"}, Rows(f.lvAlwaysSubject))
            DeleteAfterConfirmation(f.btnAlwaysSubjectDel, f.lvAlwaysSubject, "문학")
            Assert.Equal({"과목 명을 입력하여 주세요.", "이미 등록 된 과목입니다." & vbNewLine & "다른 과목을 입력하여 주세요",
                          "선택한 과목을 정말로 삭제하시겠습니까?", "선택한 과목을 정말로 삭제하시겠습니까?"}, TestKit.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub RegularSubjects_CodeAndType_AddEditRefuseDelete()
        Using f = OpenConfig(1)
            Dim add = Sub(name As String, code As String, type As Integer)
                          Save(Of frmRegularSubject)(f.btnRegularSubjectAdd, Sub(d)
                                                                                 d.txtSubjectName.Text = name
                                                                                 d.txtCode.Text = code
                                                                                 Dim types = {d.rdoType1, d.rdoType2, d.rdoType3}
                                                                                 types(type).Checked = True
                                                                             End Sub)
                      End Sub
            ' Missing name, then missing code: one message each.
            add("", "1", 2)
            add("헌법", "", 2)
            ' Code "5" is stored and shown as "05", with type index 2 shown as 공무원.
            add("헌법", "5", 2)
            ' "05" clashes with the stored "5", so codes are compared after padding to two digits.
            add("행정법", "05", 2)         ' the code is taken in this type
            add("헌법", "6", 2)            ' so is the name
            ' Type index 0 (경찰(일반공채)) has neither 헌법 nor 05, so the same pair is accepted there.
            add("헌법", "5", 0)            ' both are free in another type
            ' The row added later is listed first.
            Assert.Equal({"헌법|05|경찰(일반공채)", "헌법|05|공무원"}, Rows(f.lvRegularSubject))
            Pick(f.lvRegularSubject, "헌법|05|공무원")
            Save(Of frmRegularSubject)(f.btnRegularSubjectMod, Sub(d)
                                                                   ' rdoType3 is checked, which confirms that type
                                                                   ' index 2 was saved.
                                                                   Assert.Equal({"과목 수정", "헌법", "05", "True"}, {d.Text, d.txtSubjectName.Text, d.txtCode.Text, CStr(d.rdoType3.Checked)})
                                                                   d.txtSubjectName.Text = "행정법"
                                                                   d.chkScore.Checked = True
                                                               End Sub)
            Assert.Equal({"헌법|05|경찰(일반공채)", "행정법|05|공무원"}, Rows(f.lvRegularSubject))
            ' The checkbox set in the edit dialog is stored in scoretf.
            Assert.Equal(True, TestKit.Query("SELECT scoretf FROM tb_regular_example_subject WHERE subjectname = '행정법'").Rows(0)(0))
            DeleteAfterConfirmation(f.btnRegularSubjectDel, f.lvRegularSubject, "행정법|05|공무원")
            Assert.Equal({"헌법|05|경찰(일반공채)"}, Rows(f.lvRegularSubject))
            Assert.Equal({"과목 명을 입력하여 주세요.", "코드를 입력하여 주세요.",
                          "이미 등록 된 코드입니다." & vbCrLf & "다른 코드를 입력하여 주세요", "이미 등록 된 과목입니다." & vbCrLf & "다른 과목을 입력하여 주세요",
                          "선택한 과목을 정말로 삭제하시겠습니까?", "선택한 과목을 정말로 삭제하시겠습니까?"}, TestKit.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub JobSeries_CodeAndType_AddEditRefuseDelete()
        Using f = OpenConfig(2)
            Dim add = Sub(name As String, code As String, type As Integer)
                          Save(Of frmRegular)(f.btnRegularAdd, Sub(d)
                                                                   d.txtRegularName.Text = name
                                                                   d.txtRegularCode.Text = code
                                                                   Dim types = {d.rdoType1, d.rdoType2, d.rdoType3}
                                                                   types(type).Checked = True
                                                               End Sub)
                      End Sub
            ' A blank name, then a missing code, are refused. "1" is accepted and shown as "01";
            ' "01" as a new code and 일반 as a repeated name are refused within type 1.
            add(" ", "1", 1)
            add("일반", "", 1)
            add("일반", "1", 1)
            add("경행", "01", 1)
            add("일반", "2", 1)
            ' Type index 2 is another type, so 일반 with code 1 is accepted again there.
            add("일반", "1", 2)
            Assert.Equal({"일반|01|경찰(경행경채)", "일반|01|공무원"}, Rows(f.lvRegular))
            Pick(f.lvRegular, "일반|01|경찰(경행경채)")
            Save(Of frmRegular)(f.btnRegularMod, Sub(d)
                                                     ' The edit dialog reloads the stored name, the
                                                     ' padded code and the type radio.
                                                     Assert.Equal({"직렬 수정", "일반", "01", "True"}, {d.Text, d.txtRegularName.Text, d.txtRegularCode.Text, CStr(d.rdoType2.Checked)})
                                                     d.txtRegularName.Text = "경행"
                                                 End Sub)
            Assert.Equal({"경행|01|경찰(경행경채)", "일반|01|공무원"}, Rows(f.lvRegular))
            DeleteAfterConfirmation(f.btnRegularDel, f.lvRegular, "경행|01|경찰(경행경채)")
            Assert.Equal({"직렬 명을 입력하여 주세요.", "코드를 입력하여 주세요.",
                          "이미 등록 된 코드입니다." & vbCrLf & "다른 코드를 입력하여 주세요", "이미 등록 된 직렬입니다." & vbCrLf & "다른 직렬을 입력하여 주세요",
                          "선택한 직렬을 정말로 삭제하시겠습니까?", "선택한 직렬을 정말로 삭제하시겠습니까?"}, TestKit.Messages)
        End Using
    End Sub

    <Fact>
    Public Sub MemberGroups_AddEditRefuseDelete()
        Using f = OpenConfig(3)
            ' Empty is refused, 1반 and 2반 are added, and a second 1반 is refused as a duplicate.
            Save(Of frmMemberGroup)(f.btnMemberGroupAdd, Sub(d) d.txtGroupName.Text = "")
            Save(Of frmMemberGroup)(f.btnMemberGroupAdd, Sub(d) d.txtGroupName.Text = "1반")
            Save(Of frmMemberGroup)(f.btnMemberGroupAdd, Sub(d) d.txtGroupName.Text = "2반")
            Save(Of frmMemberGroup)(f.btnMemberGroupAdd, Sub(d) d.txtGroupName.Text = "1반")
            Pick(f.lvMemberGroup, "2반")
            Save(Of frmMemberGroup)(f.btnMemberGroupMod, Sub(d)
                                                             Assert.Equal({"원생그룹 수정", "2반"}, {d.Text, d.txtGroupName.Text})
                                                             d.txtGroupName.Text = "3반"
                                                         End Sub)
            Assert.Equal({"1반", "3반"}, Rows(f.lvMemberGroup))
            DeleteAfterConfirmation(f.btnMemberGroupDel, f.lvMemberGroup, "1반")
            Assert.Equal({"3반"}, Rows(f.lvMemberGroup))
            Assert.Equal({"그룹 명을 입력하여 주세요.", "이미 등록 된 그룹." & vbCrLf & "다른 그룹 입력하여 주세요",
                          "선택한 그룹을 정말로 삭제하시겠습니까?", "선택한 그룹을 정말로 삭제하시겠습니까?"}, TestKit.Messages)
        End Using
    End Sub

    ' ------------------------------------------------------------------ rules

    <Fact>
    Public Sub Rules_RegisterFormCombos_FromTheLists_ByExamType()
        ' The same statement sets both subject tables to exactly the rows below and empties them
        ' again in Finally.
        Const clear = "DELETE FROM tb_regular_example_subject; DELETE FROM tb_caldatia_subject;"
        TestKit.Query(clear & "INSERT INTO tb_regular_example_subject (subjectname, subjectcode, exampletype) VALUES ('국어', '01', 0), ('영어', '02', 1), ('국사', '03', 2), ('수학', '04', 2);" &
                      "INSERT INTO tb_caldatia_subject (subjectname) VALUES ('물리')")
        ' Fills a throwaway ComboBox and, for each index in turn, records the text and the two
        ' code values NControlLibrary3.DF reports for the selection.
        Dim items = Function(fill As Action(Of ComboBox))
                        Using c As New ComboBox
                            fill(c)
                            Return Enumerable.Range(0, c.Items.Count).Select(Function(i)
                                                                                 c.SelectedIndex = i
                                                                                 Return c.Text & ":" & NControlLibrary3.DF.fnCodeCurrentCode(c) & ":" & NControlLibrary3.DF.fnCodeCurrentCode2(c)
                                                                             End Function).ToArray()
                        End Using
                    End Function
        ' UNION ALL searches both subject tables, because the names used here are unique across
        ' them.
        Dim idx = Function(name As String) TestKit.Query("SELECT subjectidx FROM tb_regular_example_subject WHERE subjectname = '" & name & "' UNION ALL " &
                                                         "SELECT subjectidx FROM tb_caldatia_subject WHERE subjectname = '" & name & "'").Rows(0)(0).ToString()
        Try
            ' Given "과목", the combo starts with that placeholder carrying codes 0 and 0. Only
            ' exampletype 2 subjects follow, and an empty placeholder adds no row.
            Assert.Equal({"과목:0:0", "국사:" & idx("국사") & ":03", "수학:" & idx("수학") & ":04"}, items(Sub(c) AutoComboBox.SetAutoComboRegularSubject_Type03(c, "과목")))
            Assert.Equal({"영어:" & idx("영어") & ":02"}, items(Sub(c) AutoComboBox.SetAutoComboRegularSubject_Type02(c, "")))
            Assert.Equal({"국어:" & idx("국어") & ":01"}, items(Sub(c) AutoComboBox.SetAutoComboRegularSubject_Type01(c, "")))
            ' The always-subject insert sets no code, so the second code is empty.
            Assert.Equal({"물리:" & idx("물리") & ":"}, items(Sub(c) AutoComboBox.SetAutoComboAlwaysSubject(c)))
        Finally
            TestKit.Query(clear)
        End Try
    End Sub

End Class
