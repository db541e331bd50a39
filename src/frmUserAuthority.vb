' Shows the URL given to the constructor in an embedded browser, and sets DialogResult to OK once
' a page at the result path has loaded. The caller then reads the page's "result" field through
' GetReuslt.
Imports System.Windows.Forms

Public Class frmUserAuthority
    Private authorityUrl As String = String.Empty

    ''' <summary>
    ''' 결과값 넘김
    ''' </summary>
    Public Function GetReuslt() As String
        Dim doc As HtmlDocument = WebBrowser1.Document

        Dim result As String = String.Empty
        Try
            ' If the page has no "result" element, the lookup yields Nothing and the exception is
            ' logged, so an empty string is returned.
            result = doc.GetElementById("result").GetAttribute("value")
        Catch ex As Exception
            WriteErrorReport(Me.Text, ex)
        End Try

        Return result
    End Function

    Public Sub New(ByVal inAuthorityUrl As String)
        InitializeComponent()

        authorityUrl = inAuthorityUrl

    End Sub

    Private Sub frmUserAuthority_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim result As String = String.Empty

        WebBrowser1.IsWebBrowserContextMenuEnabled = False
        ' An empty or relative URL makes the Uri constructor throw here.
        WebBrowser1.Url = New Uri(authorityUrl)

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Only the path is compared, so any query string on the result page is ignored.
        If WebBrowser1.Document.Url.AbsolutePath = "/VelsazaService/kmc/kmcis_web_result.asp" Then
            Me.DialogResult = DialogResult.OK
        End If
    End Sub
End Class
