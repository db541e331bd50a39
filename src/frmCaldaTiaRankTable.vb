' Holds an example index given at construction and, when Print or Preview is clicked, builds a
' fresh CaldaTiaRankReport from that index and the two checkbox states, sending it to the printer
' or a preview window.
Imports DevExpress.XtraReports.UI

Public Class frmCaldaTiaRankTable

    ''' <summary>
    ''' Set only by the constructor; each report built below reads it.
    ''' </summary>
    Private exampleIdx As Integer = 0

    Public Sub New(inExampleIdx As Integer, inExampleTitle As String, inRegDate As String)

        InitializeComponent()
        exampleIdx = inExampleIdx
        Me.lblExampleTitle.Text = inExampleTitle
        Me.lblDate.Text = inRegDate

    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click

        ' The second argument is the inverse of chkHideName, so ticking it passes False. A new
        ' report is built per click, so checkbox changes apply next time.
        Dim tool As ReportPrintTool = New ReportPrintTool(New CaldaTiaRankReport(exampleIdx, Not chkHideName.Checked, chkSTD.Checked))
        tool.Print()

    End Sub
    Private Sub btnPreview_Click(sender As Object, e As EventArgs) Handles btnPreview.Click

        Dim tool As ReportPrintTool = New ReportPrintTool(New CaldaTiaRankReport(exampleIdx, Not chkHideName.Checked, chkSTD.Checked))
        tool.ShowPreview()
    End Sub


    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub
End Class
