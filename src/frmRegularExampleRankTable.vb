''' <summary>
''' A dialog that lists the items belonging to one example and prints or previews a
''' RegularExampleRankReport for it. The constructor stores the example index and type and shows the
''' title and date. On load, the type decides which controls get enabled, and the list is filled
''' from a stored procedure. Print and preview build the same report from four inputs: the type, the
''' radio-button choice, the hide-name checkbox and, for type 2 only, the code of the single checked
''' list item.
''' </summary>
Public Class frmRegularExampleRankTable
    Inherits _00frmShowDialog

    Private exampleIdx As Integer = 0
    ''' <summary>
    ''' Only the values 0, 1 and 2 lead to any enabling on load or any report in the handlers below.
    ''' </summary>
    Private exampleType As Integer = 0

    Public Sub New(ByVal inExampleIdx As Integer, ByVal inExampleType As Integer, ByVal inExampleTitle As String, ByVal inExampleRegDate As String)
        InitializeComponent()

        Me.exampleIdx = inExampleIdx
        Me.exampleType = inExampleType
        Me.lblExampleTitle.Text = inExampleTitle
        Me.lblDate.Text = inExampleRegDate
    End Sub

    Private Sub frmRegularExampleRankTable_Load(sender As Object, e As EventArgs) Handles Me.Load

        ' Type 0 enables both radio buttons, type 2 enables the list, and type 1 or any other
        ' value changes neither.
        Select Case Me.exampleType
            Case 0
                Me.rdoType1.Enabled = True
                Me.rdoType2.Enabled = True
            Case 1
            Case 2
                Me.lvRegular.Enabled = True
        End Select

        ' The list is filled for every type, even when it is not enabled for selection.
        RegularExampleInfo()

    End Sub

    Private Sub RegularExampleInfo()
        Try
            Dim execProc As String
            ' The three-part name runs the procedure in the database named by AdminCode, under its
            ' default schema.
            execProc = PublicVars.AdminCode + ".." + "SP_REGULAR_EXAMPLE_RANK_INFO_SELECT"
            Dim paramList(1) As SqlClient.SqlParameter
            paramList(0) = New SqlClient.SqlParameter("@ExampleIdx", exampleIdx)
            paramList(1) = New SqlClient.SqlParameter("@ExampleType", exampleType)

            ' The result goes into the shared ProgramDataBase.DataTable, replacing whatever table
            ' another caller left there.
            ProgramDataBase.DataTable = ProgramDataBase.GetExecProcSelect(execProc, paramList)

            Dim LvItem As ListViewItem
            For Each dRow As DataRow In ProgramDataBase.DataTable.Rows

                ' Each row becomes an item with image index 0. Its Tag keeps RegularCode, which
                ' the print and preview handlers read back as the report's code for type 2.
                LvItem = Me.lvRegular.Items.Add(dRow("RegularName").ToString(), 0)
                LvItem.Tag = dRow("RegularCode")
                LvItem = Nothing
            Next
        Catch ex As Exception
            ' A failure is only reported under the form's caption, so any items added before it
            ' stay in the list.
            ProgramMethod.WriteErrorReport(Me.Text, ex)
        End Try
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        Dim kind As String = String.Empty

        ' kind is one of two fixed labels taken from the radio buttons, or empty when neither is
        ' checked.
        If rdoType1.Checked = True Then
            kind = "남자"
        ElseIf rdoType2.Checked = True Then
            kind = "여자"
        Else
            kind = ""
        End If

        If Me.exampleType = 0 Then
            ' The fourth argument is the inverse of the checkbox, so it is true when names should
            ' appear. Types 0 and 1 pass an empty code.
            Dim reportdocument As New RegularExampleRankReport(Me.exampleIdx, exampleType, "", Not Me.chkHideName.Checked, kind)
            Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(reportdocument)

            printTool.Print()
        ElseIf Me.exampleType = 1 Then
            Dim reportdocument As New RegularExampleRankReport(Me.exampleIdx, exampleType, "", Not Me.chkHideName.Checked, kind)
            Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(reportdocument)

            printTool.Print()
        ElseIf Me.exampleType = 2 Then
            ' Exactly one checked item is required. With none or several checked, a warning box
            ' appears and nothing is printed.
            If lvRegular.CheckedItems.Count = 1 Then
                Dim reportdocument As New RegularExampleRankReport(Me.exampleIdx, exampleType, CStr(lvRegular.CheckedItems.Item(0).Tag), Not Me.chkHideName.Checked, kind)
                Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(reportdocument)

                printTool.Print()
            Else
                MsgBox("하나의 직렬만 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors btnPrint_Click branch for branch, but opens a preview window instead of printing
    ''' directly.
    ''' </summary>
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click
        Dim kind As String = String.Empty

        If rdoType1.Checked = True Then
            kind = "남자"
        ElseIf rdoType2.Checked = True Then
            kind = "여자"
        Else
            kind = ""
        End If

        If Me.exampleType = 0 Then
            Dim reportdocument As New RegularExampleRankReport(Me.exampleIdx, exampleType, "", Not Me.chkHideName.Checked, kind)
            Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(reportdocument)

            printTool.ShowPreview()
        ElseIf Me.exampleType = 1 Then
            Dim reportdocument As New RegularExampleRankReport(Me.exampleIdx, exampleType, "", Not Me.chkHideName.Checked, kind)
            Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(reportdocument)

            printTool.ShowPreview()
        ElseIf Me.exampleType = 2 Then
            If lvRegular.CheckedItems.Count = 1 Then
                Dim reportdocument As New RegularExampleRankReport(Me.exampleIdx, exampleType, CStr(lvRegular.CheckedItems.Item(0).Tag), Not Me.chkHideName.Checked, kind)
                Dim printTool As New DevExpress.XtraReports.UI.ReportPrintTool(reportdocument)

                printTool.ShowPreview()
            Else
                MsgBox("하나의 직렬만 선택하여 주세요.", MsgBoxStyle.Exclamation, "OMR프로")
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

End Class
