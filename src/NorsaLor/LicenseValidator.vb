Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Makes and checks licence keys: a key is the HMAC-SHA256 of the owner's name under the product's key
''' </summary>
Friend Class LicenseValidator

    ''' <summary>
    ''' Generates the licence key bytes of an owner
    ''' </summary>
    ''' <param name="owner">The License Owner</param>
    ''' <param name="privateKey">The key the licence is made under</param>
    Public Function GenerateKey(ByVal owner As String, ByVal privateKey As String) As Byte()
        Using hmac As New HMACSHA256(Encoding.UTF8.GetBytes(privateKey))
            Return hmac.ComputeHash(Encoding.UTF8.GetBytes(owner))
        End Using
    End Function

    ''' <summary>
    ''' Checks a licence key (base64 text) against its owner
    ''' </summary>
    ''' <param name="productKey">The product's key</param>
    ''' <param name="owner">The License Owner</param>
    ''' <param name="licenseKey">The License Key</param>
    ''' <returns>True only when the key is the one made for the owner under the product's key</returns>
    Public Function GenerateKey(ByVal productKey As String, ByVal owner As String, ByVal licenseKey As String) As Boolean
        If String.IsNullOrEmpty(productKey) OrElse String.IsNullOrEmpty(owner) OrElse String.IsNullOrEmpty(licenseKey) Then Return False

        Dim given As Byte()
        Try
            given = Convert.FromBase64String(licenseKey)
        Catch ex As FormatException
            Return False
        End Try

        Dim expected As Byte() = GenerateKey(owner, productKey)
        If given.Length <> expected.Length Then Return False

        'Compare every byte, so the time taken does not tell how much matched
        Dim diff As Integer = 0
        For i As Integer = 0 To expected.Length - 1
            diff = diff Or (given(i) Xor expected(i))
        Next
        Return diff = 0
    End Function

End Class
