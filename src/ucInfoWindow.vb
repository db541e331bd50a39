' Builds a weather panel for a user control: on load it fills the date label, a localized weather
' line, a high/low tooltip and a weather icon, then starts Timer_1000. UpdateList_All clears three
' per-section second counters before calling UpdateInfo_Weather. UpdateInfo_Weather reads an XML
' feed into a DataSet, picks values from its "condition" and "forecast" tables, and converts each
' Fahrenheit value through fnWeatherChange. Any failure in reading or parsing leaves a failure
' message in the weather text box instead.
Imports System.Threading.Thread
Public Class ucInfoWindow
    Dim dt As New DataTable

    ''' <summary>
    ''' Each FolderStatus field pairs a use flag with a height, as defined by the structure at the
    ''' end of the class.
    ''' </summary>
    Private folAcaBoard As FolderStatus
    Private folSchedule As FolderStatus
    Private folBizLog As FolderStatus
    Private folAttendMember As FolderStatus
    Private folNews As FolderStatus
    Private folEngDic As FolderStatus
    Private folMemo As FolderStatus
    Private folIPCam As FolderStatus

    Private intMemoIdx As Integer = 0
    Private blnMemoChangedTF As Boolean = False
    Private intMemoChangeSecond As Integer = 0

    ''' <summary>
    ''' Second counters that UpdateList_All resets to zero on every full refresh.
    ''' </summary>
    Private intSecAttendMember As Integer = 0
    Private intSecAcaBoard As Integer = 0
    Private intSecSchedule As Integer = 0

    Private gt As Threading.Thread

    ''' <summary>
    ''' The first refresh runs before Timer_1000 starts, so the panel is filled as soon as the
    ''' control loads and does not wait for a tick.
    ''' </summary>
    Private Sub ucInfoWindow_Load(sender As Object, e As EventArgs) Handles Me.Load
        UpdateList_All()

        Timer_1000.Start()

    End Sub

    ''' <summary>
    ''' Counters are cleared before the weather refresh, so a full update restarts their counts from
    ''' zero even if the weather fetch fails.
    ''' </summary>
    Private Sub UpdateList_All()
        intSecAttendMember = 0
        intSecAcaBoard = 0
        intSecSchedule = 0

        UpdateInfo_Weather()

    End Sub


    ''' <summary>
    ''' Reads the feed, fills the icon, weather text and tooltip, and reports any exception as a
    ''' single load-failure message rather than letting it propagate.
    ''' </summary>
    Private Sub UpdateInfo_Weather()
        Dim strUrl As String = ""

        Dim ds As New DataSet("ObjectList")

        Dim weather As String = ""
        Dim weatherTemp As String = ""
        Dim weatherTime As String = ""
        Dim weatherText As String = ""
        Dim weatherHigh As String = ""
        Dim weatherLow As String = ""

        Try
            ' ReadXml builds one DataTable per repeated element; the code then expects a
            ' "condition" table and a "forecast" table, each with at least one row, or indexing
            ' throws into the Catch.
            ds.ReadXml(strUrl)

            weather = ds.Tables("condition").Rows(0)("text").ToString()
            ' The temperature column must convert to Double; non-numeric text throws and skips
            ' every later assignment.
            weatherTemp = fnWeatherChange(CType(ds.Tables("condition").Rows(0)("temp"), Double))

            Dim ar As String
            Dim ar2 As String
            ' Takes the text after the first comma, then its fourth space-separated token; an
            ' input with fewer pieces raises an index error and falls to the Catch.
            ar = ds.Tables("condition").Rows(0)("date").ToString
            ar2 = ar.Split(","c)(1).Trim
            weatherTime = ar2.Split(" "c)(3).Trim()

            ' Only the first forecast row is used, so later rows in that table are ignored.
            weatherLow = ds.Tables("forecast").Rows(0)("low").ToString()
            weatherHigh = ds.Tables("forecast").Rows(0)("high").ToString()
            weatherText = ds.Tables("forecast").Rows(0)("text").ToString()


            ' Matches the condition row's second column as text against fixed groups, choosing one
            ' of six image indexes; the last group and Case Else both pick index 5, so any
            ' unlisted value shows that icon too.
            Select Case ds.Tables("condition").Rows(0)(1).ToString()
                Case "38", "37", "35", "17", "4", "3", "0"
                    iconWeather.ImageIndex = 0
                    Exit Select
                Case "46", "43", "42", "41", "25", "18", "16", "15", "14", "13", "6", "5"
                    iconWeather.ImageIndex = 1
                    Exit Select
                Case "47", "45", "40", "39", "12", "11", "10", "9", "8", "7", "2", "1"
                    iconWeather.ImageIndex = 2
                    Exit Select
                Case "31", "29", "27", "26", "24", "23", "22"
                    iconWeather.ImageIndex = 3
                    Exit Select
                Case "44", "30", "28", "21", "20", "19"
                    iconWeather.ImageIndex = 4
                    Exit Select
                Case "36", "34", "32", "33"
                    iconWeather.ImageIndex = 5
                    Exit Select
                Case Else
                    iconWeather.ImageIndex = 5
                    Exit Select

            End Select

            ' An "Unknown" current condition is replaced by the first forecast row's text before
            ' translation.
            If weather = "Unknown" Then
                weather = weatherText
            End If
            ' Translates English condition text to Korean labels; a value with no matching Case
            ' keeps its English text, while "Unknown" or an empty string becomes the unknown
            ' label.
            Select Case weather
                Case "Fog"
                    weather = "안개"
                    Exit Select
                Case "Mist"
                    weather = "엷은 안개"
                    Exit Select
                Case "Haze"
                    weather = "아지랑이, 연무"
                    Exit Select
                Case "Thunderstorm"
                    weather = "뇌우"
                    Exit Select
                Case "Thunder"
                    weather = "천둥"
                    Exit Select
                Case "Widespread Dust"
                    weather = "먼지많음"
                    Exit Select
                Case "Dust"
                    weather = "먼지"
                    Exit Select
                Case "Cloudy"
                    weather = "흐림"
                    Exit Select
                Case "Partly Cloudy"
                    weather = "구름조금"
                    Exit Select
                Case "Partly Cloudy/Windy"
                    weather = "구름조금"
                    Exit Select
                Case "Mostly Cloudy"
                    weather = "구름많음"
                    Exit Select
                Case "Fair"
                    weather = "맑음"
                    Exit Select
                Case "Sunny"
                    weather = "맑음"
                    Exit Select
                Case "Mostly Sunny"
                    weather = "대체로 맑음"
                    Exit Select
                Case "Showers"
                    weather = "소나기"
                    Exit Select
                Case "Showers Early"
                    weather = "이른 소나기"
                    Exit Select
                Case "PM Showers"
                    weather = "오후 소나기"
                    Exit Select
                Case "AM Showers"
                    weather = "오전 소나기"
                    Exit Select
                Case "Scattered Showers"
                    weather = "산발적인 소나기"
                    Exit Select
                Case "Light Rain Early"
                    weather = "이른 비"
                    Exit Select
                Case "Light Rain"
                    weather = "비 조금"
                    Exit Select
                Case "Light Rain With Thunder"
                    weather = "비 조금, 천둥"
                    Exit Select
                Case "AM Light Rain"
                    weather = "오전 비 조금"
                    Exit Select
                Case "PM Light Rain"
                    weather = "오후 비 조금"
                    Exit Select
                Case "Rain"
                    weather = "비"
                    Exit Select
                Case "AM Rain"
                    weather = "오전 비"
                    Exit Select
                Case "PM Rain"
                    weather = "오후 비"
                    Exit Select
                Case "Light Drizzle"
                    weather = "이슬비 조금"
                    Exit Select
                Case "Drizzle"
                    weather = "이슬비"
                    Exit Select
                Case "Clouds Early/Clearing Late"
                    weather = "오전 흐림"
                    Exit Select
                Case "Light Rain Shower"
                    weather = "비 조금, 소나기"
                    Exit Select
                Case "Rain Shower"
                    weather = "비, 소나기"
                    Exit Select
                Case "Unknown", ""
                    weather = "알수없음"
                    Exit Select
                Case "Wind"
                    weather = "바람"
                    Exit Select
                Case "Windy"
                    weather = "폭풍"
                    Exit Select
                Case "AM Snow"
                    weather = "오전 눈"
                    Exit Select
                Case "PM Snow"
                    weather = "오후 눈"
                    Exit Select
                Case "Sun"
                    weather = "해"
                    Exit Select
                Case "AM Sun"
                    weather = "오전 해"
                    Exit Select
                Case "PM Sun"
                    weather = "오후 해"
                    Exit Select
                Case "Clear"
                    weather = "쾌청"
                    Exit Select
                Case "Mostly Clear"
                    weather = "대체로 쾌청"
                    Exit Select
                Case "Light Snow"
                    weather = "눈 조금"
                    Exit Select
                Case "Snow"
                    weather = "눈"
                    Exit Select
                Case "Snow Showers"
                    weather = "눈보"
                    Exit Select
                Case "Snow Shower"
                    weather = "눈보라"
                    Exit Select

            End Select

            ' The date label is written only on success, so after a failure it keeps whatever it
            ' showed before. The icon may already have changed by then, because the ImageIndex
            ' assignment runs before the tooltip conversions that can still throw.
            lblInfoToday.Text = Now.ToString("yyyy년 MM월 dd일")
            txtInfoWeather.Text = weather & " " & weatherTemp
            ToolTip1.SetToolTip(txtInfoWeather, "최고 " & fnWeatherChange(CType(weatherHigh, Double)) & " 최저 " & fnWeatherChange(CType(weatherLow, Double)))
        Catch ex As Exception
            ' Only the weather text shows the failure; the tooltip is left as it was.
            txtInfoWeather.Text = "날씨 정보 로딩 실패"
        End Try
    End Sub

    ''' <summary>
    ''' Converts Fahrenheit to Celsius with one decimal and a ℃ suffix: 50 gives (50 − 32) / 1.8 =
    ''' 10, shown as "10.0℃", and 77 gives "25.0℃".
    ''' </summary>
    Private Function fnWeatherChange(inWeather As Double) As String
        fnWeatherChange = Format(((inWeather - 32) / 1.8), "0.0").ToString() & "℃"
    End Function

    ''' <summary>
    ''' A value type, so each folder field above holds its own copy, and assigning one to another
    ''' copies both members.
    ''' </summary>
    Structure FolderStatus
        Dim FolderUseTF As Boolean
        Dim FolderHeight As Integer

    End Structure

End Class
