Imports System.Security.Cryptography
Imports System.Text
Module PasswordSHA256

    ''' <summary>
    ''' SHA256 방식으로 암호화한다.
    ''' </summary>
    ''' <param name="data">암호화 할 대상 문자열</param>
    ''' <returns>SHA256 방식으로 암호화된 문자열</returns>
    ''' <remarks></remarks>
    Public Function EncryptSHA256(ByVal data As String) As String

        Dim sha256 As New SHA256Managed()
        Dim sb As New StringBuilder()

        Dim hash As Byte() = sha256.ComputeHash(ASCIIEncoding.ASCII.GetBytes(data))
        For Each b As Byte In hash
            sb.AppendFormat("{0:x2}", b)
        Next

        Return sb.ToString()
    End Function

End Module
