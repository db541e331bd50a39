''' <summary>
''' Program-wide values shared by all modules; AdminCode prefixes procedure calls, and AdminId is
''' logged as the user ID.
''' </summary>
Module PublicVars
    Public AdminCode As String = "OMR18NGR3067"
    Public AdminId As String = String.Empty
    Public AdminMobileNumber As String = String.Empty
    Public MobileTF As Boolean = False
    Public CompanyTitle As String = String.Empty
    Public AcademyEnddate As Date

    Public LoginUserDeverloper As Boolean = False

    Public TalnemexMobileNumber As String = "01000000000"
End Module
