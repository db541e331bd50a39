''' <summary>
''' Shows the current time in 12-hour form as four digit images with AM/PM markers, and redraws only
''' when the minute changes. Load forces a first draw, then the timer keeps calling the same routine
''' unforced.
''' </summary>
Public Class ucClock
    ''' <summary>
    ''' -1 never equals a real minute, so even an unforced first call would redraw.
    ''' </summary>
    Private _lastMinute As Integer = -1

    Private Sub ucClock_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call Display_Time(True)
        Timer_1000.Start()
    End Sub

    Private Sub Display_Time(isForceExecute As Boolean)

        'for efficiency, only change display at the start of every minute

        Dim _Hour As String = String.Empty
        Dim _Min As String = String.Empty

        If Now.Minute <> _lastMinute OrElse isForceExecute = True Then
            Select Case Now.Hour
                Case >= 12
                    txtAM.Visible = False
                    txtPM.Visible = True

                    ' Subtracting 12 hours gives the 12-hour value, e.g. 15:07 gives "03", while
                    ' 12:xx gives "00".
                    _Hour = Now.AddHours(-12).Hour.ToString.PadLeft(2, "0")
                Case Else
                    txtAM.Visible = True
                    txtPM.Visible = False

                    _Hour = Now.Hour.ToString.PadLeft(2, "0")
            End Select

            _Min = Now.Minute.ToString.PadLeft(2, "0")
            ' Remembering the drawn minute makes later ticks skip the redraw until the minute
            ' rolls over.
            _lastMinute = Integer.Parse(_Min)

            ' Each digit's value is used directly as an image index, e.g. "03" sets indexes 0 and
            ' 3.
            txtHour10.ImageIndex = Integer.Parse(_Hour.Chars(0))
            txtHour1.ImageIndex = Integer.Parse(_Hour.Chars(1))

            txtMin10.ImageIndex = Integer.Parse(_Min.Chars(0))
            txtMin1.ImageIndex = Integer.Parse(_Min.Chars(1))
        End If
    End Sub

    Private Sub Timer_1000_Tick(sender As Object, e As EventArgs) Handles Timer_1000.Tick
        Call Display_Time(False)
    End Sub
End Class
