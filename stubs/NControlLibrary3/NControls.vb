' Stand-in for the maker's control library NControlLibrary3 (not the real thing): the NControl
' family (mini button, phone number, e-mail address, password level, date-range picker) built on
' plain WinForms controls, with only the members OMRPRO uses.

Namespace NControlLibrary3

    ''' <summary>Holds only the button-type enum the designers name.</summary>
    Public NotInheritable Class NControlButton
        Public Enum ButtonType
            [DEFAULT]
        End Enum
    End Class

    ''' <summary>Small image button.</summary>
    Public Class NControlMiniButton
        Inherits Button

        Public Enum ButonType
            Normal
        End Enum

        Public Enum ButonTypeText
            [DEFAULT]
            Normal
            fnSearch
        End Enum

        Public Property ButtonType As ButonType
        Public Property ButtonType2 As ButonTypeText

        Public Sub New()
            FlatStyle = FlatStyle.Flat : FlatAppearance.BorderSize = 0
            BackgroundImageLayout = ImageLayout.Stretch
        End Sub

        Public Property ButtonEnabled As Boolean
            Get
                Return Enabled
            End Get
            Set(value As Boolean)
                Enabled = value
            End Set
        End Property
    End Class

    ''' <summary>Phone number in three parts: area code - middle - last.</summary>
    Public Class NControlPhoneValue
        Inherits UserControl

        Public Enum InputType
            PhoneNumber
            InputPhone
        End Enum

        Private ReadOnly cboArea As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDownList, .MaxLength = 4}
        Private ReadOnly txtMid As New TextBox With {.MaxLength = 4}
        Private ReadOnly txtLast As New TextBox With {.MaxLength = 4}
        Private ReadOnly lbl1 As New Label With {.Text = "-", .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly lbl2 As New Label With {.Text = "-", .TextAlign = ContentAlignment.MiddleCenter}

        Public Property fnNumberType As InputType
        Public Property fnSetEnterToTabTF As Boolean

        Public Sub New()
            cboArea.Items.AddRange(New Object() {"010", "011", "016", "017", "018", "019", "02", "031", "032", "033",
                "041", "042", "043", "044", "051", "052", "053", "054", "055", "061", "062", "063", "064", "070"})
            Controls.AddRange(New Control() {cboArea, lbl1, txtMid, lbl2, txtLast})
            For Each c As Control In Controls
                AddHandler c.KeyDown, AddressOf Part_KeyDown
            Next
            AddHandler txtMid.KeyPress, AddressOf Digits_KeyPress
            AddHandler txtLast.KeyPress, AddressOf Digits_KeyPress
        End Sub

        Public Property NumberType As InputType
            Get
                Return fnNumberType
            End Get
            Set(value As InputType)
                fnNumberType = value
            End Set
        End Property

        Public Property fnReadOnly As Boolean
            Get
                Return txtMid.ReadOnly
            End Get
            Set(value As Boolean)
                txtMid.ReadOnly = value : txtLast.ReadOnly = value : cboArea.Enabled = Not value
            End Set
        End Property

        ''' <summary>True lets the area code be typed, not only picked.</summary>
        Public Property fnSetLocalCodeDirectTF As Boolean
            Get
                Return cboArea.DropDownStyle = ComboBoxStyle.DropDown
            End Get
            Set(value As Boolean)
                cboArea.DropDownStyle = If(value, ComboBoxStyle.DropDown, ComboBoxStyle.DropDownList)
            End Set
        End Property

        ''' <summary>"" until the middle and last parts are filled, then e.g. "010-1234-5678".
        ''' Set takes "010-1234-5678", "010--" or plain digits.</summary>
        Public Property SetNumber As String
            Get
                If cboArea.Text.Length = 0 OrElse txtMid.TextLength = 0 OrElse txtLast.TextLength = 0 Then Return ""
                Return cboArea.Text & "-" & txtMid.Text & "-" & txtLast.Text
            End Get
            Set(value As String)
                Dim parts = If(value, "").Split("-"c)
                If parts.Length = 1 AndAlso parts(0).Length >= 9 Then
                    Dim d = parts(0), areaLen = If(d.StartsWith("02"), 2, 3)
                    parts = {d.Substring(0, areaLen), d.Substring(areaLen, d.Length - areaLen - 4), d.Substring(d.Length - 4)}
                End If
                Dim area = parts(0)
                If area.Length > 0 AndAlso Not cboArea.Items.Contains(area) Then cboArea.Items.Add(area)
                cboArea.SelectedIndex = cboArea.Items.IndexOf(area)
                If cboArea.DropDownStyle = ComboBoxStyle.DropDown Then cboArea.Text = area
                txtMid.Text = If(parts.Length > 1, parts(1), "")
                txtLast.Text = If(parts.Length > 2, parts(2), "")
            End Set
        End Property

        Public Property fnSetNumber As String
            Get
                Return SetNumber
            End Get
            Set(value As String)
                SetNumber = value
            End Set
        End Property

        Public ReadOnly Property fnGetNumberWithSymbol As String
            Get
                Return SetNumber
            End Get
        End Property

        Public Shadows Function Focus() As Boolean
            Return If(cboArea.Enabled AndAlso cboArea.SelectedIndex < 0, cboArea.Focus(), If(txtMid.TextLength = 0, txtMid.Focus(), txtLast.Focus()))
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim w = Math.Max(0, (ClientSize.Width - 24) \ 3)
            cboArea.SetBounds(0, 0, w, 0) : lbl1.SetBounds(w, 0, 12, cboArea.Height)
            txtMid.SetBounds(w + 12, 0, w, 0) : lbl2.SetBounds(2 * w + 12, 0, 12, cboArea.Height)
            txtLast.SetBounds(2 * w + 24, 0, w, 0)
        End Sub

        Private Sub Digits_KeyPress(sender As Object, e As KeyPressEventArgs)
            If Not Char.IsControl(e.KeyChar) AndAlso Not Char.IsDigit(e.KeyChar) Then e.Handled = True
        End Sub

        Private Sub Part_KeyDown(sender As Object, e As KeyEventArgs)
            If fnSetEnterToTabTF AndAlso e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : MoveToNextControl(DirectCast(sender, Control))
        End Sub
    End Class

    ''' <summary>E-mail address as user ID @ mail server.</summary>
    Public Class NcontrolEmailValue
        Inherits UserControl

        Private ReadOnly txtUser As New TextBox
        Private ReadOnly lblAt As New Label With {.Text = "@", .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly cboServer As New ComboBox With {.DropDownStyle = ComboBoxStyle.DropDown}

        Public Property fnSetEnterToTabTF As Boolean

        Public Sub New()
            cboServer.Items.AddRange(New Object() {"naver.com", "daum.net", "hanmail.net", "gmail.com", "nate.com", "hotmail.com"})
            Controls.AddRange(New Control() {txtUser, lblAt, cboServer})
            For Each c As Control In Controls
                AddHandler c.KeyDown, AddressOf Part_KeyDown
            Next
        End Sub

        Public Property fnSetUserID As String
            Get
                Return txtUser.Text.Trim()
            End Get
            Set(value As String)
                txtUser.Text = value
            End Set
        End Property

        Public Property fnSetMailServer As String
            Get
                Return cboServer.Text.Trim()
            End Get
            Set(value As String)
                cboServer.Text = value
            End Set
        End Property

        ''' <summary>"" until both parts are filled, then user@server.</summary>
        Public Property fnSetEmailAddress As String
            Get
                If fnSetUserID.Length = 0 OrElse fnSetMailServer.Length = 0 Then Return ""
                Return fnSetUserID & "@" & fnSetMailServer
            End Get
            Set(value As String)
                Dim at = If(value, "").IndexOf("@"c)
                fnSetUserID = If(at < 0, If(value, ""), value.Substring(0, at))
                fnSetMailServer = If(at < 0, "", value.Substring(at + 1))
            End Set
        End Property

        Public Property SetUserID As String
            Get
                Return fnSetUserID
            End Get
            Set(value As String)
                fnSetUserID = value
            End Set
        End Property

        Public Property SetMailServer As String
            Get
                Return fnSetMailServer
            End Get
            Set(value As String)
                fnSetMailServer = value
            End Set
        End Property

        Public Property SetEmailAddress As String
            Get
                Return fnSetEmailAddress
            End Get
            Set(value As String)
                fnSetEmailAddress = value
            End Set
        End Property

        Public Shadows Function Focus() As Boolean
            Return If(txtUser.TextLength = 0, txtUser.Focus(), cboServer.Focus())
        End Function

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim w = Math.Max(0, (ClientSize.Width - 20) \ 2)
            txtUser.SetBounds(0, 0, w, 0) : lblAt.SetBounds(w, 0, 20, txtUser.Height)
            cboServer.SetBounds(w + 20, 0, ClientSize.Width - w - 20, 0)
        End Sub

        Private Sub Part_KeyDown(sender As Object, e As KeyEventArgs)
            If fnSetEnterToTabTF AndAlso e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : MoveToNextControl(DirectCast(sender, Control))
        End Sub
    End Class

    ''' <summary>Shows how strong the password in SetTextBox is.</summary>
    Public Class NControlPasswordLevel
        Inherits UserControl

        Private ReadOnly lblLevel As New Label With {.Dock = DockStyle.Fill, .TextAlign = ContentAlignment.MiddleLeft}
        Private mTextBox As TextBox

        Public Sub New()
            Controls.Add(lblLevel)
        End Sub

        Public Property SetTextBox As TextBox
            Get
                Return mTextBox
            End Get
            Set(value As TextBox)
                If mTextBox IsNot Nothing Then RemoveHandler mTextBox.TextChanged, AddressOf ShowLevel
                mTextBox = value
                If mTextBox IsNot Nothing Then AddHandler mTextBox.TextChanged, AddressOf ShowLevel
                ShowLevel(Nothing, EventArgs.Empty)
            End Set
        End Property

        ''' <summary>True when the password is 10+ characters with 3+ of upper/lower/digit/special.</summary>
        Public ReadOnly Property PasswordLevelCheck As Boolean
            Get
                Return Password.Length >= 10 AndAlso Kinds() >= 3
            End Get
        End Property

        Private ReadOnly Property Password As String
            Get
                Return If(mTextBox Is Nothing, "", mTextBox.Text)
            End Get
        End Property

        Private Function Kinds() As Integer
            Dim p = Password
            Return {p.Any(AddressOf Char.IsUpper), p.Any(AddressOf Char.IsLower), p.Any(AddressOf Char.IsDigit),
                    p.Any(Function(c) Not Char.IsLetterOrDigit(c))}.Count(Function(b) b)
        End Function

        Private Sub ShowLevel(sender As Object, e As EventArgs)
            If Password.Length = 0 Then
                lblLevel.Text = ""
            ElseIf PasswordLevelCheck Then
                lblLevel.Text = "보안수준: 높음" : lblLevel.ForeColor = Color.Green
            ElseIf Password.Length >= 8 AndAlso Kinds() >= 2 Then
                lblLevel.Text = "보안수준: 보통" : lblLevel.ForeColor = Color.DarkOrange
            Else
                lblLevel.Text = "보안수준: 낮음" : lblLevel.ForeColor = Color.Red
            End If
        End Sub
    End Class

    ''' <summary>Start/end date pickers with previous/next buttons that move the whole range.</summary>
    Public Class NControlDateTermPicker
        Inherits UserControl

        Public Enum PreNextTermDiv
            OneYear
            YEAR_MONTH
        End Enum

        ''' <summary>Raised when the user changes the range.</summary>
        Public Event DateValueChanged()

        Private ReadOnly btnPre As New Button With {.Text = "◀", .FlatStyle = FlatStyle.Flat}
        Private ReadOnly btnNext As New Button With {.Text = "▶", .FlatStyle = FlatStyle.Flat}
        Private ReadOnly lblTo As New Label With {.Text = "~", .TextAlign = ContentAlignment.MiddleCenter}
        Private ReadOnly dtpStart As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private ReadOnly dtpEnd As New DateTimePicker With {.Format = DateTimePickerFormat.Short}
        Private mCustomFormat As String = "", mCustomFormatUse As Boolean, mMaxTerm As Integer
        Private mQuiet As Boolean

        Public Property fnSetEnterToTabTF As Boolean
        Public Property SetCalendarEnentEnabled As Boolean = True
        Public Property SetPreNextTerm As PreNextTermDiv
        Public Property SetViewDefaultTerm As Boolean
        Public Property SetViewTermEnabled As Boolean

        Public Sub New()
            ' Default range: the twelve months up to today.
            SetRange(New Date(Today.Year, Today.Month, 1).AddMonths(-11), Today)
            Controls.AddRange(New Control() {btnPre, dtpStart, lblTo, dtpEnd, btnNext})
            AddHandler btnPre.Click, Sub() MoveTerm(-1)
            AddHandler btnNext.Click, Sub() MoveTerm(1)
            AddHandler dtpStart.ValueChanged, Sub() PickerChanged(True)
            AddHandler dtpEnd.ValueChanged, Sub() PickerChanged(False)
            AddHandler dtpStart.KeyDown, AddressOf Picker_KeyDown
            AddHandler dtpEnd.KeyDown, AddressOf Picker_KeyDown
        End Sub

        Public Property fnSetCustomFormat As String
            Get
                Return mCustomFormat
            End Get
            Set(value As String)
                mCustomFormat = value : ApplyFormat()
            End Set
        End Property

        ''' <summary>True shows the custom (month) format and makes the range whole months.</summary>
        Public Property fnSetCustomFormatUseTF As Boolean
            Get
                Return mCustomFormatUse
            End Get
            Set(value As Boolean)
                mCustomFormatUse = value : ApplyFormat()
            End Set
        End Property

        ''' <summary>Longest range in months (0 = no limit).</summary>
        Public Property SetMaxTerm As Integer
            Get
                Return mMaxTerm
            End Get
            Set(value As Integer)
                mMaxTerm = value
                SetRange(dtpStart.Value, dtpEnd.Value)
            End Set
        End Property

        ''' <summary>First moment of the range.</summary>
        Public ReadOnly Property fnGetStartDate As Date
            Get
                Dim d = dtpStart.Value.Date
                Return If(mCustomFormatUse, New Date(d.Year, d.Month, 1), d)
            End Get
        End Property

        ''' <summary>Last minute of the range's last day.</summary>
        Public ReadOnly Property fnGetEndDate As Date
            Get
                Dim d = dtpEnd.Value.Date
                If mCustomFormatUse Then d = New Date(d.Year, d.Month, 1).AddMonths(1).AddDays(-1)
                Return d.AddDays(1).AddMinutes(-1)
            End Get
        End Property

        Private Sub ApplyFormat()
            Dim fmt = If(mCustomFormatUse AndAlso mCustomFormat.Length > 0, DateTimePickerFormat.Custom, DateTimePickerFormat.Short)
            dtpStart.CustomFormat = mCustomFormat : dtpEnd.CustomFormat = mCustomFormat
            dtpStart.Format = fmt : dtpEnd.Format = fmt
        End Sub

        ' Sets both pickers without raising events, keeping start <= end and the span within SetMaxTerm.
        Private Sub SetRange(startDate As Date, endDate As Date, Optional keepStart As Boolean = True)
            Dim tooLong = mMaxTerm > 0 AndAlso endDate >= startDate.AddMonths(mMaxTerm)
            If keepStart Then
                If endDate < startDate Then endDate = startDate
                If tooLong Then endDate = startDate.AddMonths(mMaxTerm).AddDays(-1)
            Else
                If endDate < startDate Then startDate = endDate
                If tooLong Then startDate = endDate.AddMonths(-mMaxTerm).AddDays(1)
            End If
            mQuiet = True
            dtpStart.Value = startDate : dtpEnd.Value = endDate
            mQuiet = False
        End Sub

        Private Sub PickerChanged(startChanged As Boolean)
            If mQuiet Then Return
            SetRange(dtpStart.Value, dtpEnd.Value, startChanged)
            If SetCalendarEnentEnabled Then RaiseEvent DateValueChanged()
        End Sub

        Private Sub MoveTerm(direction As Integer)
            Dim months = If(SetPreNextTerm = PreNextTermDiv.OneYear, 12, 1) * direction
            SetRange(dtpStart.Value.AddMonths(months), dtpEnd.Value.AddMonths(months))
            RaiseEvent DateValueChanged()
        End Sub

        Private Sub Picker_KeyDown(sender As Object, e As KeyEventArgs)
            If fnSetEnterToTabTF AndAlso e.KeyCode = Keys.Enter Then e.SuppressKeyPress = True : MoveToNextControl(DirectCast(sender, Control))
        End Sub

        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim h = ClientSize.Height, bw = 20, lw = 12
            Dim pw = Math.Max(0, (ClientSize.Width - 2 * bw - lw) \ 2)
            btnPre.SetBounds(0, 0, bw, h) : dtpStart.SetBounds(bw, 0, pw, h)
            lblTo.SetBounds(bw + pw, 0, lw, h) : dtpEnd.SetBounds(bw + pw + lw, 0, pw, h)
            btnNext.SetBounds(bw + 2 * pw + lw, 0, bw, h)
        End Sub
    End Class

End Namespace
