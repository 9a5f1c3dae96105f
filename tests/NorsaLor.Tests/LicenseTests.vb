Imports Xunit

''' <summary>
''' The licence check refusing: no test here makes or holds a valid key
''' </summary>
Public Class LicenseTests

    Private Const Refusal As String = "You must have a valid license to use NorsaLor"

    <Fact>
    Public Sub ValidatorRefusesAWrongKey()
        ' A key of 32 zero bytes in Base64, which the validator is expected to reject.
        Dim wrongKey As String = Convert.ToBase64String(New Byte(31) {})
        Assert.False(New LicenseValidator().GenerateKey("86EAF32DC10CE00B86198291", "Example Licensee", wrongKey))
    End Sub

    <Fact>
    Public Sub CryptorsRefuseWithPlaceholderLicence()
        ' Owner and key are set through the License type, so they stay set for tests run later in
        ' the same process.
        License.LicenseOwner = "Example Licensee"
        License.LicenseKey = "YOUR-LICENSE-KEY"
        ' Assert.Throws checks for exactly Exception, so a subclass would fail the test; both
        ' directions must give the same message.
        Dim ex As Exception = Assert.Throws(Of Exception)(Function() New StringCryptor("pw", "salt", "iv", 10).EncryptString("text"))
        Assert.Equal(Refusal, ex.Message)
        ex = Assert.Throws(Of Exception)(Function() New ByteCryptor("pw", "salt", "iv", 10).DecryptBytes(New Byte(15) {}))
        Assert.Equal(Refusal, ex.Message)
    End Sub

End Class
