' Builds one subject's answer table inside the report band bnd3 and returns the Y position where
' the next subject's table can start. The function first places a subject title label, then adds
' one five-row block per 20 questions: question numbers, correct answer, marked answer,
' right/wrong, and answer rate. The cells of the last four rows are kept in four arrays and
' appended to arrBnd3, so the data cells can be reached later by position. The caller passes the
' returned Y back in as StartY, which stacks successive subjects down the band.
Imports DevExpress.XtraReports.UI
Imports System.Drawing
Imports DevExpress.XtraPrinting
Partial Public Class CaldaTiaMemberReport
    Inherits XtraReport

    ''' <summary>
    ''' 띠밴드에 추가될 문제 수 만큼의 정답표 밴드 추가 후 추가 다음 밴드위치 반환
    ''' </summary>
    ''' <returns>반환값은 추가하는 밴드 속성값의 LocationF.Y 값.</returns>
    Private Function Update_bnd3_Control_Add(ByVal idx As Integer,
                                             ByVal ExCount As Integer,
                                             ByVal StartY As Integer) As Integer
        ' 임시로 만든 변수 
        Dim nextStartY As Integer = 0
        ' Every label is laid out from startX and baseY. The 110-wide row header plus 20 cells of
        ' 34 span 790 units, from X 8 to 798.
        Dim startX As Integer = 8, baseY As Integer = StartY
        Dim loops As Integer = 0

        ' Each block holds 20 questions, so ExCount 45 gives Math.Ceiling(2.25) = 3 blocks.
        ' ExCount 0 gives 0 blocks, and the arrays below are then empty.
        Dim vLoops As Integer = Math.Ceiling(ExCount / 20)
        ' The arrays are sized to whole blocks, not to ExCount. With 45 questions each array holds
        ' 60 cells, and cells 45 to 59 are still created.
        Dim xl_ans(vLoops * 20 - 1) As XRLabel, xl_correct(vLoops * 20 - 1) As XRLabel
        Dim xl_marking(vLoops * 20 - 1) As XRLabel, xl_answers_rate(vLoops * 20 - 1) As XRLabel

        Try
            ' The control name includes idx + 1, so each subject's title label gets a distinct
            ' name within bnd3.
            Dim xl_1_SubjectName As New XRLabel()

            With xl_1_SubjectName
                .LocationF = New PointF(startX, baseY)
                .Name = "xl_3_SubjectName_" + (idx + 1).ToString()
                .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                .SizeF = New SizeF(156, 23)
                .StyleName = "cstSubSubTitle"
                .StylePriority.UseBorders = False
                ' subjectName must hold an entry at idx, or the Catch below takes over and the
                ' function returns 0.
                .Text = String.Format("♠ {0}", subjectName(idx))
            End With
            bnd3.Controls.Add(xl_1_SubjectName)

            For bnd3_loop = 0 To vLoops - 1

                Dim vbnd3_xl_1 As New XRLabel()
                Dim vbnd3_xl_2 As New XRLabel()
                Dim vbnd3_xl_3 As New XRLabel()
                Dim vbnd3_xl_4 As New XRLabel()
                Dim vbnd3_xl_Blank As New XRLabel()

                vbnd3_xl_1.Borders = BorderSide.All
                With vbnd3_xl_1
                    ' The table starts 33 below baseY, which leaves the 23-high title plus a 10
                    ' gap. loops counts rows already placed across all blocks, so each row sits 23
                    ' lower than the one before.
                    .LocationF = New PointF(startX, baseY + 33 + loops * 23)
                    .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    .SizeF = New SizeF(110, 23)
                    .StyleName = "cstTableHeader"
                    .StylePriority.UseBorders = False
                    .Text = "No."

                End With
                bnd3.Controls.Add(vbnd3_xl_1)
                For bnd3_1_Loop = 0 To 19
                    Dim vNo As New XRLabel()
                    ' This cell has no left border because the row header or the previous cell
                    ' already draws that edge.
                    vNo.Borders = BorderSide.Top Or BorderSide.Right Or BorderSide.Bottom
                    With vNo
                        .LocationF = New PointF(startX + 110 + 34 * bnd3_1_Loop, baseY + 33 + loops * 23)
                        .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                        .SizeF = New SizeF(34, 23)
                        .StyleName = "cstTableHeader"
                        .StylePriority.UseBorders = False
                        ' The number shown continues across blocks. Cell 0 of the second block
                        ' (bnd3_loop = 1) shows 1 + 20 = 21.
                        .Text = (bnd3_1_Loop + 1) + 20 * bnd3_loop
                    End With
                    bnd3.Controls.Add(vNo)

                Next
                ' loops advances after each finished row, so the next row lands 23 units lower.
                loops += 1


                ' This row has no top border because the bottom border of the row above already
                ' draws that line.
                vbnd3_xl_2.Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                With vbnd3_xl_2
                    .LocationF = New PointF(startX, baseY + 33 + loops * 23)
                    .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    .SizeF = New SizeF(110, 23)
                    .StyleName = "cstTableHeader"
                    .StylePriority.UseBorders = False
                    .Text = "정답"
                End With
                bnd3.Controls.Add(vbnd3_xl_2)
                For bnd3_2_Loop = 0 To 19
                    Dim xl_bnd3_Ans As New XRLabel()
                    xl_bnd3_Ans.Borders = BorderSide.Right Or BorderSide.Bottom
                    With xl_bnd3_Ans
                        .LocationF = New PointF(startX + 110 + 34 * bnd3_2_Loop, baseY + 33 + loops * 23)
                        .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                        .SizeF = New SizeF(34, 23)
                        .StyleName = "cstTableBody"
                        .BackColor = Color.White
                        .StylePriority.UseBorders = False
                        .StylePriority.UseBackColor = False
                    End With
                    bnd3.Controls.Add(xl_bnd3_Ans)
                    ' The flat index maps block and column to a question position. Block 2, column
                    ' 4 is stored at 4 + 40 = 44, the 45th question.
                    xl_ans(bnd3_2_Loop + bnd3_loop * 20) = xl_bnd3_Ans
                Next

                loops += 1

                vbnd3_xl_Blank.Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                With vbnd3_xl_Blank
                    .LocationF = New PointF(startX, baseY + 33 + loops * 23)
                    .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    .SizeF = New SizeF(110, 23)
                    .StyleName = "cstTableHeader"
                    .StylePriority.UseBorders = False
                    .Text = "기재답"
                End With
                bnd3.Controls.Add(vbnd3_xl_Blank)
                For bnd3_3_loop = 0 To 19
                    Dim xl_bnd3_ans_marks As New XRLabel()
                    xl_bnd3_ans_marks.Borders = BorderSide.Right Or BorderSide.Bottom
                    With xl_bnd3_ans_marks
                        .LocationF = New PointF(startX + 110 + 34 * bnd3_3_loop, baseY + 33 + loops * 23)
                        .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                        .SizeF = New SizeF(34, 23)
                        .StyleName = "cstTableBody"
                        ' The marked-answer row uses a tinted background and a bold 8-point font,
                        ' and the StylePriority flags below let these settings override
                        ' cstTableBody.
                        .BackColor = Color.FromArgb(250, 236, 234)
                        .Font = New Font("맑은 고딕", 8, FontStyle.Bold)
                        .StylePriority.UseBorders = False
                        .StylePriority.UseBackColor = False
                        .StylePriority.UseFont = False
                    End With
                    bnd3.Controls.Add(xl_bnd3_ans_marks)
                    xl_marking(bnd3_3_loop + bnd3_loop * 20) = xl_bnd3_ans_marks
                Next

                loops += 1

                vbnd3_xl_3.Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                With vbnd3_xl_3
                    .LocationF = New PointF(startX, baseY + 33 + loops * 23)
                    .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    .SizeF = New SizeF(110, 23)
                    .StyleName = "cstTableHeader"
                    .StylePriority.UseBorders = False
                    .Text = "정오표"
                End With
                bnd3.Controls.Add(vbnd3_xl_3)

                ' The right/wrong cells follow the same pattern as the answer row. They are stored
                ' in xl_correct, which goes into arrBnd3 third, after the marked answers.
                For bnd3_4_Loop = 0 To 19
                    Dim xl_bnd3_Exam As New XRLabel()
                    xl_bnd3_Exam.Borders = BorderSide.Right Or BorderSide.Bottom
                    With xl_bnd3_Exam
                        .LocationF = New PointF(startX + 110 + 34 * bnd3_4_Loop, baseY + 33 + loops * 23)
                        .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                        .SizeF = New SizeF(34, 23)
                        .StyleName = "cstTableBody"
                        .BackColor = Color.White
                        .StylePriority.UseBorders = False
                        .StylePriority.UseBackColor = False
                    End With
                    bnd3.Controls.Add(xl_bnd3_Exam)
                    xl_correct(bnd3_4_Loop + bnd3_loop * 20) = xl_bnd3_Exam
                Next

                loops += 1

                vbnd3_xl_4.Borders = BorderSide.Left Or BorderSide.Right Or BorderSide.Bottom
                With vbnd3_xl_4
                    .LocationF = New PointF(startX, baseY + 33 + loops * 23)
                    .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    .SizeF = New SizeF(110, 23)
                    .StyleName = "cstTableHeader"
                    .StylePriority.UseBorders = False
                    .Text = "정답률"
                End With
                bnd3.Controls.Add(vbnd3_xl_4)

                For bnd3_5_Loop = 0 To 19
                    Dim xl_bnd3_AnswersRate As New XRLabel()
                    xl_bnd3_AnswersRate.Borders = BorderSide.Right Or BorderSide.Bottom
                    With xl_bnd3_AnswersRate
                        ' The rate row uses a smaller 7-point font with centered text, with the
                        ' style overrides enabled below.
                        .LocationF = New PointF(startX + 110 + 34 * bnd3_5_Loop, baseY + 33 + loops * 23)
                        .Padding = New PaddingInfo(2, 2, 0, 0, 100)
                        .SizeF = New SizeF(34, 23)
                        .StyleName = "cstTableBody"
                        .Font = New Font("맑은 고딕", 7)
                        .StylePriority.UseFont = False
                        .BackColor = Color.FromArgb(250, 236, 234)
                        .TextAlignment = TextAlignment.MiddleCenter
                        .StylePriority.UseBorders = False
                        .StylePriority.UseBackColor = False
                    End With
                    bnd3.Controls.Add(xl_bnd3_AnswersRate)
                    xl_answers_rate(bnd3_5_Loop + bnd3_loop * 20) = xl_bnd3_AnswersRate
                Next

                loops += 1
            Next

            ' Each block adds five rows, so 45 questions (3 blocks, loops = 15) with StartY 100
            ' gives 100 + 33 + 345 + 10 = 488. The extra 10 is the gap before the next table.
            nextStartY = baseY + 33 + loops * 23 + 10

            ' Each call that reaches this point appends four arrays in the fixed order answer,
            ' marked, right/wrong, rate. One subject's cells therefore occupy four consecutive
            ' arrBnd3 entries.
            arrBnd3.Add(xl_ans)
            arrBnd3.Add(xl_marking)
            arrBnd3.Add(xl_correct)
            arrBnd3.Add(xl_answers_rate)

        Catch ex As Exception
            ' Errors are only reported, not rethrown. If the failure happens before nextStartY is
            ' set, the function returns 0, and any labels already added stay in bnd3.
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
        Return nextStartY

    End Function


End Class
