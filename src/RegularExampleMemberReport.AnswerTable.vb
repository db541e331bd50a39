' Lays out a per-subject answer table on report band bnd4 and blanks the score, adjustment and
' rank labels that some report types leave unused. Update_bnd3_Control_Add puts a subject title at
' StartY. For every group of 20 questions it then stacks five 23-high rows: question number,
' answer, marked answer, right/wrong, and rate. It returns the Y where the next table can start,
' so several subjects can be chained by passing each return value in as the next StartY. The four
' value-row label arrays go into arrBnd3 without text. Update_bnd4 only clears text and hides the
' chart; it writes no values.
Imports System.Data.OleDb
Imports OmrMarkEngine.Core
Imports System.Drawing
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraPrinting

Partial Public Class RegularExampleMemberReport
    Inherits DevExpress.XtraReports.UI.XtraReport

    ''' <summary>
    ''' Returns the next free Y below the table, or 0 if building fails. idx picks the name from
    ''' subjectName and also numbers the title control's Name (idx 0 gives "xl_3_SubjectName_1").
    ''' </summary>
    Private Function Update_bnd3_Control_Add(ByVal idx As Integer, ByVal ExCount As Integer, ByVal StartY As Integer) As Integer
        Dim returnVal As Integer = 0
        Dim ctrSortX, ctrSortY As Integer

        ' ExCount / 20 is floating-point division, so a partial group still gets a full block:
        ' ExCount 45 gives 2.25, which rounds up to 3 blocks. ExCount 0 gives 0 blocks, so only
        ' the title is added and the arrays below are empty (upper bound -1).
        Dim Q_Grp_Q As Integer = Math.Ceiling(ExCount / 20)

        ' Each array has one slot per column across all blocks, indexed column + block * 20. Slots
        ' past ExCount in the last block still get labels, so the table is always a whole number
        ' of 20-column blocks.
        Dim lblAnsR(Q_Grp_Q * 20 - 1) As XRLabel
        Dim lblAnsI(Q_Grp_Q * 20 - 1) As XRLabel
        Dim lblAnsA(Q_Grp_Q * 20 - 1) As XRLabel
        Dim lblRsTB(Q_Grp_Q * 20 - 1) As XRLabel

        ctrSortX = 8
        ctrSortY = StartY
        ' Counts the rows placed so far. Every row is 23 high, and rows start 33 below StartY to
        ' leave room for the 23-high title.
        Dim collectTitle_idx As Integer = 0

        Try
            'sub 제목
            Dim lblExamName As New XRLabel
            lblExamName.LocationF = New PointF(ctrSortX, ctrSortY)
            lblExamName.Name = "xl_3_SubjectName_" + (idx + 1).ToString
            lblExamName.Padding = New PaddingInfo(2, 2, 0, 0, 100)
            lblExamName.SizeF = New SizeF(156, 23)
            lblExamName.StyleName = "cstSubSubTitle"
            lblExamName.StylePriority.UseBorders = False
            lblExamName.Text = String.Format("♠ {0}", subjectName(idx))
            bnd4.Controls.Add(lblExamName)

            For block = 0 To Q_Grp_Q - 1
                Dim lblNo_Header As New XRLabel
                Dim lblAnsR_Header As New XRLabel
                Dim lblAnsI_Header As New XRLabel
                Dim lblAnsA_Header As New XRLabel
                Dim lblRsTB_Header As New XRLabel

                'No. 제목
                lblNo_Header.Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left Or BorderSide.Top
                ' Row Y is ctrSortY + 33 + collectTitle_idx * 23, so the second block's number row
                ' (index 5) sits at StartY + 148.
                lblNo_Header.LocationF = New PointF(ctrSortX, ctrSortY + 33 + (collectTitle_idx * 23))
                lblNo_Header.Padding = New PaddingInfo(2, 2, 0, 0, 100)
                lblNo_Header.SizeF = New SizeF(110, 23)
                lblNo_Header.StyleName = "cstTableHeader"
                lblNo_Header.StylePriority.UseBorders = False
                lblNo_Header.Text = "No."
                bnd4.Controls.Add(lblNo_Header)

                For column = 0 To 19
                    'No.
                    Dim lblNo As New XRLabel
                    lblNo.Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Top
                    ' Cells sit right of the 110-wide header column, 34 apart: column 0 starts at
                    ' 118 and column 19 at 8 + 110 + 646 = 764.
                    lblNo.LocationF = New PointF(ctrSortX + 110 + (34 * column), ctrSortY + 33 + (collectTitle_idx * 23))
                    lblNo.Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    lblNo.SizeF = New SizeF(34, 23)
                    lblNo.StyleName = "cstTableHeader"
                    lblNo.StylePriority.UseBorders = False
                    ' Integer plus String makes VB add numerically, so the text shows the question
                    ' number column + 1 + block * 20. For example, block 1, column 4 shows 25.
                    lblNo.Text = (column + 1) + (block * 20).ToString
                    bnd4.Controls.Add(lblNo)
                Next
                collectTitle_idx += 1

                'sub2 정답 제목 
                lblAnsR_Header.Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                lblAnsR_Header.LocationF = New PointF(ctrSortX, ctrSortY + 33 + (collectTitle_idx * 23))
                lblAnsR_Header.Padding = New PaddingInfo(2, 2, 0, 0, 100)
                lblAnsR_Header.SizeF = New SizeF(110, 23)
                lblAnsR_Header.StyleName = "cstTableHeader"
                lblAnsR_Header.StylePriority.UseBorders = False
                lblAnsR_Header.Text = "정답"
                bnd4.Controls.Add(lblAnsR_Header)

                For column = 0 To 19
                    ' Only the four value rows are kept in arrays. Number-row and header labels
                    ' are added to bnd4 but not tracked anywhere.
                    lblAnsR(column + block * 20) = New XRLabel
                    lblAnsR(column + block * 20).Borders = BorderSide.Right Or BorderSide.Bottom
                    lblAnsR(column + block * 20).LocationF = New PointF(ctrSortX + 110 + (34 * column), ctrSortY + 33 + (collectTitle_idx * 23))
                    lblAnsR(column + block * 20).Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    lblAnsR(column + block * 20).SizeF = New SizeF(34, 23)
                    lblAnsR(column + block * 20).StyleName = "cstTableBody"
                    lblAnsR(column + block * 20).BackColor = Color.White
                    ' Setting these StylePriority flags to False lets the borders and back color
                    ' set here override those from the cstTableBody style. The same pattern is
                    ' used for every cell.
                    lblAnsR(column + block * 20).StylePriority.UseBorders = False
                    lblAnsR(column + block * 20).StylePriority.UseBackColor = False
                    bnd4.Controls.Add(lblAnsR(column + block * 20))
                Next

                collectTitle_idx += 1

                'sub3 기재답안 제목
                lblAnsI_Header.Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                lblAnsI_Header.LocationF = New PointF(ctrSortX, ctrSortY + 33 + (collectTitle_idx * 23))
                lblAnsI_Header.Padding = New PaddingInfo(2, 2, 0, 0, 100)
                lblAnsI_Header.SizeF = New SizeF(110, 23)
                lblAnsI_Header.StyleName = "cstTableHeader"
                lblAnsI_Header.StylePriority.UseBorders = False
                lblAnsI_Header.Text = "기재답"
                bnd4.Controls.Add(lblAnsI_Header)

                For column = 0 To 19
                    lblAnsI(column + block * 20) = New XRLabel
                    lblAnsI(column + block * 20).Borders = BorderSide.Right Or BorderSide.Bottom
                    lblAnsI(column + block * 20).LocationF = New PointF(ctrSortX + 110 + (34 * column), ctrSortY + 33 + (collectTitle_idx * 23))
                    lblAnsI(column + block * 20).Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    lblAnsI(column + block * 20).SizeF = New SizeF(34, 23)
                    lblAnsI(column + block * 20).StyleName = "cstTableBody"
                    ' The marked-answer row gets a tinted background and a bold 8-point font, each
                    ' kept by the matching StylePriority flag below.
                    lblAnsI(column + block * 20).BackColor = Color.FromArgb(250, 236, 234)
                    lblAnsI(column + block * 20).Font = New Font("맑은 고딕", 8, FontStyle.Bold)
                    lblAnsI(column + block * 20).StylePriority.UseBorders = False
                    lblAnsI(column + block * 20).StylePriority.UseBackColor = False
                    lblAnsI(column + block * 20).StylePriority.UseFont = False
                    bnd4.Controls.Add(lblAnsI(column + block * 20))
                Next

                collectTitle_idx += 1

                'sub4 정오표 제목 
                lblAnsA_Header.Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                lblAnsA_Header.LocationF = New PointF(ctrSortX, ctrSortY + 33 + (collectTitle_idx * 23))
                lblAnsA_Header.Padding = New PaddingInfo(2, 2, 0, 0, 100)
                lblAnsA_Header.SizeF = New SizeF(110, 23)
                lblAnsA_Header.StyleName = "cstTableHeader"
                lblAnsA_Header.StylePriority.UseBorders = False
                lblAnsA_Header.Text = "정오표"
                bnd4.Controls.Add(lblAnsA_Header)

                For column = 0 To 19
                    lblAnsA(column + block * 20) = New XRLabel
                    lblAnsA(column + block * 20).Borders = BorderSide.Right Or BorderSide.Bottom
                    lblAnsA(column + block * 20).LocationF = New PointF(ctrSortX + 110 + (34 * column), ctrSortY + 33 + (collectTitle_idx * 23))
                    lblAnsA(column + block * 20).Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    lblAnsA(column + block * 20).SizeF = New SizeF(34, 23)
                    lblAnsA(column + block * 20).StyleName = "cstTableBody"
                    lblAnsA(column + block * 20).BackColor = Color.White
                    lblAnsA(column + block * 20).StylePriority.UseBorders = False
                    lblAnsA(column + block * 20).StylePriority.UseBackColor = False
                    bnd4.Controls.Add(lblAnsA(column + block * 20))
                Next

                collectTitle_idx += 1

                'sub5 정답률
                lblRsTB_Header.Borders = BorderSide.Right Or BorderSide.Bottom Or BorderSide.Left
                lblRsTB_Header.LocationF = New PointF(ctrSortX, ctrSortY + 33 + (collectTitle_idx * 23))
                lblRsTB_Header.Padding = New PaddingInfo(2, 2, 0, 0, 100)
                lblRsTB_Header.SizeF = New SizeF(110, 23)
                lblRsTB_Header.StyleName = "cstTableHeader"
                lblRsTB_Header.StylePriority.UseBorders = False
                lblRsTB_Header.Text = "정답률"
                bnd4.Controls.Add(lblRsTB_Header)

                For column = 0 To 19
                    lblRsTB(column + block * 20) = New XRLabel
                    lblRsTB(column + block * 20).Borders = BorderSide.Right Or BorderSide.Bottom
                    lblRsTB(column + block * 20).LocationF = New PointF(ctrSortX + 110 + (34 * column), ctrSortY + 33 + (collectTitle_idx * 23))
                    lblRsTB(column + block * 20).Padding = New PaddingInfo(2, 2, 0, 0, 100)
                    lblRsTB(column + block * 20).SizeF = New SizeF(34, 23)
                    lblRsTB(column + block * 20).StyleName = "cstTableBody"
                    ' The rate row uses a smaller 7-point font and centred text, and takes the
                    ' same tint as the marked-answer row.
                    lblRsTB(column + block * 20).Font = New Font("맑은 고딕", 7)
                    lblRsTB(column + block * 20).StylePriority.UseFont = False
                    lblRsTB(column + block * 20).BackColor = Color.FromArgb(250, 236, 234)
                    lblRsTB(column + block * 20).TextAlignment = TextAlignment.MiddleCenter
                    lblRsTB(column + block * 20).StylePriority.UseBorders = False
                    lblRsTB(column + block * 20).StylePriority.UseBackColor = False
                    bnd4.Controls.Add(lblRsTB(column + block * 20))

                Next

                ' Each block advances collectTitle_idx by exactly five, one per row, so the next
                ' block starts directly below.
                collectTitle_idx += 1

            Next

            ' The ending Y adds a 10-unit gap. With two blocks (10 rows) this gives StartY + 33 +
            ' 230 + 10 = StartY + 273.
            returnVal = ctrSortY + 33 + (collectTitle_idx * 23) + 10 ' 요소 배치 다음 시작 위치

            ' Four arrays are added per call in this fixed order, so arrBnd3 grows in groups of
            ' answer, marked answer, right/wrong, then rate per subject.
            arrBnd3.Add(lblAnsR)
            arrBnd3.Add(lblAnsI)
            arrBnd3.Add(lblAnsA)
            arrBnd3.Add(lblRsTB)

        Catch ex As Exception
            ' On error, any labels already added stay on bnd4 and the function returns 0. A caller
            ' chaining StartY would then place the next table at Y 0.
            WriteErrorReport(Me.Text, ex)
        End Try
        Return returnVal
    End Function

    ''' <summary>
    ''' Clears summary labels for score slots that do not apply to the current report type and code.
    ''' Blanked text is never restored here, so this should run after the values are written.
    ''' </summary>
    Private Sub Update_bnd4()
        If reportType = 0 Then
            ' For reportType 0 with two subjects, slots 3 to 5 and both totals are emptied and the
            ' chart chtBnd1 is hidden. Any other subject count leaves everything unchanged.
            If tempSubjectCount = 2 Then
                xl_1_MyScore03.Text = ""
                xl_1_Adjust03.Text = ""
                xl_1_Rank03.Text = ""
                xl_1_MyScore04.Text = ""
                xl_1_Adjust04.Text = ""
                xl_1_Rank04.Text = ""
                xl_1_MyScore05.Text = ""
                xl_1_Adjust05.Text = ""
                xl_1_Rank05.Text = ""
                xl_1_AdjustTotal.Text = ""
                xl_1_RankTotal.Text = ""

                chtBnd1.Visible = False
            End If
        End If

        If reportType = 2 Then
            ' regularCode is compared as a string, so only these exact two-character values match.
            ' Codes "03", "05"/"06" and "00" are mutually exclusive, so at most one of the three
            ' blocks runs. Any other code leaves all labels as they are.
            If regularCode = "03" Then
                xl_1_MyScore04.Text = ""
                xl_1_Adjust04.Text = ""
                xl_1_Rank04.Text = ""
                xl_1_MyScore05.Text = ""
                xl_1_Adjust05.Text = ""
                xl_1_Rank05.Text = ""
            End If

            ' Codes "05" and "06" blank the middle slots 2 and 3, unlike "03", which blanks slots
            ' 4 and 5.
            If regularCode = "05" Or regularCode = "06" Then
                xl_1_MyScore02.Text = ""
                xl_1_Adjust02.Text = ""
                xl_1_Rank02.Text = ""
                xl_1_MyScore03.Text = ""
                xl_1_Adjust03.Text = ""
                xl_1_Rank03.Text = ""
            End If
            ' Code "00" clears only score and rank for slots 4 and 5, leaving Adjust04 and
            ' Adjust05 with their current text.
            If regularCode = "00" Then
                xl_1_MyScore04.Text = ""
                xl_1_Rank04.Text = ""
                xl_1_MyScore05.Text = ""
                xl_1_Rank05.Text = ""
            End If
        End If
    End Sub


End Class
