' Stand-in for the OMR scanner and its mark engine (a device), not the real thing. There is no
' scanner and no image recognition here: a "scanned sheet" is a small UTF-8 text file that a tester
' puts in the scan folder, one file per answer sheet, e.g. Scan/0001.txt:
'   MEMBER=00001
'   SERIES=01
'   MARKS=1,3,2,,4
' MARKS holds one entry per question: "1".."5" the marked option, "" no mark, "13" two marks.
Imports System.IO
Imports System.Text

Namespace OmrMarkEngine.Core

    ''' <summary>One scanned answer sheet.</summary>
    Public Class OmrSheet
        ''' <summary>Full path of the sheet file.</summary>
        Public Property FileName As String
        Public Property MemberCode As String
        ''' <summary>Job-series code ("" when the sheet has none).</summary>
        Public Property RegularCode As String
        ''' <summary>One entry per question: "1".."5"; "" = no mark; "13" = two marks.</summary>
        Public Property Marks As String()
    End Class

    ''' <summary>Reads the sheets lying in a scan folder.</summary>
    Public Class OmrScanner
        Private ReadOnly folder As String

        Public Sub New(scanFolder As String)
            folder = scanFolder
        End Sub

        ''' <summary>Every *.txt in the folder, ordered by file name (none when the folder is missing).</summary>
        Public Function ReadSheets() As List(Of OmrSheet)
            Dim sheets As New List(Of OmrSheet)
            If Not Directory.Exists(folder) Then Return sheets
            Dim files = Directory.GetFiles(folder, "*.txt")
            Array.Sort(files, StringComparer.OrdinalIgnoreCase)
            For Each file In files
                Dim sheet As New OmrSheet With {.FileName = Path.GetFullPath(file), .MemberCode = "", .RegularCode = "", .Marks = New String() {}}
                For Each line In IO.File.ReadAllLines(file, Encoding.UTF8)
                    Dim eq = line.IndexOf("="c)
                    If eq < 0 Then Continue For
                    Dim value = line.Substring(eq + 1).Trim()
                    Select Case line.Substring(0, eq).Trim().ToUpperInvariant()
                        Case "MEMBER" : sheet.MemberCode = value
                        Case "SERIES" : sheet.RegularCode = value
                        Case "MARKS" : sheet.Marks = value.Split(","c).Select(Function(m) m.Trim()).ToArray()
                    End Select
                Next
                sheets.Add(sheet)
            Next
            Return sheets
        End Function
    End Class

End Namespace
