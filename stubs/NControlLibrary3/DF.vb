' Stand-in for the maker's control library NControlLibrary3 (not the real thing): the DF helper
' module, CodeItems and the shared auto-closing message box, with only the members OMRPRO uses.
' Outside services get plain local stand-ins: no update server, no SMS gateway (outbox file),
' error reports go to a log file, and fnReturnDecrypt decodes nothing.
Imports System.Data.SqlClient
Imports System.IO
Imports System.Net.NetworkInformation
Imports System.Net.Sockets
Imports System.Security.Cryptography
Imports System.Text
Imports System.Text.RegularExpressions

Namespace NControlLibrary3

    ''' <summary>A combo/grid item: shows its text, carries one or two codes.</summary>
    Public Class CodeItems
        Private ReadOnly mText As String
        Public ReadOnly Property CodeData As String
        Friend ReadOnly Property CodeData2 As String

        Public Sub New(text As String, code As String)
            Me.New(text, code, "")
        End Sub

        Public Sub New(text As String, code As String, code2 As String)
            mText = text : CodeData = code : CodeData2 = code2
        End Sub

        Public Overrides Function ToString() As String
            Return mText
        End Function
    End Class

    ''' <summary>Small modeless message window that hides itself after AutoClose seconds.</summary>
    Public Class frmMessageBox
        Inherits Form

        Public Enum MessageList
            None
        End Enum

        Public txtMessage As New TextBox With {.Multiline = True, .ReadOnly = True, .BorderStyle = BorderStyle.None,
            .Dock = DockStyle.Fill, .TextAlign = HorizontalAlignment.Center, .TabStop = False}
        Public Property AutoClose As Integer
        Public Property MessageType As MessageList
        Private WithEvents tmrClose As New Timer

        Public Sub New()
            Text = "OMR프로" : FormBorderStyle = FormBorderStyle.FixedToolWindow
            StartPosition = FormStartPosition.CenterScreen : ShowInTaskbar = False : TopMost = True
            ClientSize = New Size(320, 80) : Padding = New Padding(10, 24, 10, 10)
            txtMessage.BackColor = BackColor
            Controls.Add(txtMessage)
        End Sub

        Public Shadows Sub Show()
            tmrClose.Stop()
            MyBase.Show()
            BringToFront()
            If AutoClose > 0 Then tmrClose.Interval = AutoClose * 1000 : tmrClose.Start()
        End Sub

        ' Closed rather than hidden (DF.MessageBox makes a new one): under Mono's X11 driver, hiding a window
        ' while a modal dialog is open can wait for the unmap forever.
        Private Sub tmrClose_Tick(sender As Object, e As EventArgs) Handles tmrClose.Tick
            tmrClose.Stop()
            BeginInvoke(New MethodInvoker(AddressOf Dispose))
        End Sub
    End Class

    Public Module DF

        Private mMessageBox As frmMessageBox

        ''' <summary>The one shared message box (made again once closed).</summary>
        Public ReadOnly Property MessageBox As frmMessageBox
            Get
                If mMessageBox Is Nothing OrElse mMessageBox.IsDisposed Then mMessageBox = New frmMessageBox
                Return mMessageBox
            End Get
        End Property

        Public Function fnFormatDate(value As Date) As String
            Return value.ToString("yyyy-MM-dd")
        End Function

        Public Function fnFormatComma(value As Object) As String
            If IsNumeric(value) Then Return CDec(value).ToString("#,##0.##")
            Return Convert.ToString(value)
        End Function

        Public Function fnCtypeCodeItems(value As Object) As CodeItems
            Return DirectCast(value, CodeItems)
        End Function

        ''' <summary>CodeData of the selected CodeItems, "" when none is selected.</summary>
        Public Function fnCodeCurrentCode(combo As ComboBox) As String
            Dim item = TryCast(combo.SelectedItem, CodeItems)
            Return If(item Is Nothing, "", item.CodeData)
        End Function

        Public Function fnCodeCurrentCode2(combo As ComboBox) As String
            Dim item = TryCast(combo.SelectedItem, CodeItems)
            Return If(item Is Nothing, "", item.CodeData2)
        End Function

        ''' <summary>Fills a sex combo (남자/여자), with a leading "전체" entry when allTF.</summary>
        Public Sub fnSetComboManTF(combo As ComboBox, allTF As Boolean)
            combo.Items.Clear()
            If allTF Then combo.Items.Add(New CodeItems("전체", "0"))
            combo.Items.Add(New CodeItems("남자", "1"))
            combo.Items.Add(New CodeItems("여자", "2"))
            combo.SelectedIndex = 0
        End Sub

        ''' <summary>True when the ID holds only English letters, digits and _.</summary>
        Public Function fnValidUserID(userID As String) As Boolean
            Return Regex.IsMatch(If(userID, ""), "^[A-Za-z0-9_]+$")
        End Function

        ''' <summary>MD5 of the UTF-8 text as 32 lower-case hex digits.</summary>
        Public Function fnReturnMD5(text As String) As String
            Using md5 As MD5 = MD5.Create()
                Return String.Concat(md5.ComputeHash(Encoding.UTF8.GetBytes(text)).Select(Function(b) b.ToString("x2")))
            End Using
        End Function

        ''' <summary>This machine's first IPv4 address on an active interface, else 127.0.0.1.</summary>
        Public Function fnGetIPAddress() As String
            Try
                For Each nic In NetworkInterface.GetAllNetworkInterfaces()
                    If nic.OperationalStatus <> OperationalStatus.Up OrElse nic.NetworkInterfaceType = NetworkInterfaceType.Loopback Then Continue For
                    For Each ua In nic.GetIPProperties().UnicastAddresses
                        If ua.Address.AddressFamily = AddressFamily.InterNetwork AndAlso Not Net.IPAddress.IsLoopback(ua.Address) Then Return ua.Address.ToString()
                    Next
                Next
            Catch
            End Try
            Return "127.0.0.1"
        End Function

        ''' <summary>Opens the URL with the desktop's opener; never throws.</summary>
        Public Sub fnViewWebPage(url As String)
            Try
                If Environment.OSVersion.Platform = PlatformID.Unix Then
                    Process.Start("xdg-open", """" & url & """")
                Else
                    Process.Start(url)
                End If
            Catch
            End Try
        End Sub

        ''' <summary>Appends the report to ErrorReport.log next to the program.</summary>
        Public Sub fnErrorReport(sendTF As Boolean, program As String, version As String, sender As String,
                                 message As String, stackTrace As String, etc As String)
            Try
                File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "ErrorReport.log"),
                    String.Format("[{0:yyyy-MM-dd HH:mm:ss}] {1} ({2}) {3}: {4}{5}{6}{5}{7}{5}{5}",
                                  Now, program, version, sender, message, Environment.NewLine, stackTrace, etc))
            Catch
            End Try
        End Sub

        ''' <summary>No update server here: "0" = nothing to update.</summary>
        Public Function fnInitProgramUpdate(arg1 As String, arg2 As String, checkTF As Boolean) As String
            Return "0"
        End Function

        ''' <summary>No SMS gateway: the message goes as one line to SmsOutbox.txt next to the program, with the time to send it.</summary>
        Public Function fnSmsSend_Talnemex(conn As SqlConnection, adminCode As String, phoneNumber As String,
                                           callBack As String, message As String, reserveDate As Date) As Boolean
            Try
                File.AppendAllText(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SmsOutbox.txt"),
                    String.Join(vbTab, reserveDate.ToString("yyyy-MM-dd HH:mm:ss"), adminCode, phoneNumber, callBack,
                                message.Replace(vbCr, " ").Replace(vbLf, " ")) & Environment.NewLine)
                Return True
            Catch
                Return False
            End Try
        End Function

        ''' <summary>No decoder: gives back what it gets.</summary>
        Public Function fnReturnDecrypt(text As String, key As String) As String
            Return text
        End Function

        ''' <summary>Enter → next control, for the controls' fnSetEnterToTabTF.</summary>
        Friend Sub MoveToNextControl(ctl As Control)
            Dim frm = ctl.FindForm()
            If frm IsNot Nothing Then frm.SelectNextControl(ctl, True, True, True, True)
        End Sub
    End Module

End Namespace
