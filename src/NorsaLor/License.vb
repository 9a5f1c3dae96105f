Public Class License

    Private Shared lc As New LicenseValidator()

    Shared Sub New()
        LicenseOwner = String.Empty
        LicenseKey = String.Empty
    End Sub

    ''' <summary>
    ''' Gets or sets the License Owner
    ''' </summary>
    Public Shared Property LicenseOwner As String

    ''' <summary>
    ''' Gets or sets the License Key
    ''' </summary>
    Public Shared Property LicenseKey As String

    ''' <summary>
    ''' Validates the license.
    ''' </summary>
    Public Shared Function ValidateLicense() As Boolean
        Return lc.GenerateKey("86EAF32DC10CE00B86198291", LicenseOwner, LicenseKey)
    End Function

    ''' <summary>
    ''' Generates a license.
    ''' </summary>
    ''' <param name="LicenseOwner">The License Owner</param>
    ''' <param name="PrivateKey">The Private Key</param>
    Public Shared Function GenerateLicense(ByVal LicenseOwner As String, ByVal PrivateKey As String) As String
        Dim lic() As Byte = lc.GenerateKey(LicenseOwner, PrivateKey)
        Return Convert.ToBase64String(lic)
    End Function

End Class
