' Holds an RSA key pair as XML text plus a description. Generate fills both keys from a throwaway
' provider. PublicKeyData trims or restores the RSAKeyValue wrapper, and CreateRsaProvider turns
' the stored private XML back into a working provider.
Imports System.Security.Cryptography
Imports NorsaLor

<Serializable()> _
Partial Public NotInheritable Class Keypair
    ''' <summary>
    ''' Starting at String.Empty keeps the getters and the Replace calls in PublicKeyData from
    ''' seeing Nothing, unless a setter is passed Nothing.
    ''' </summary>
    Private _Publickey As String = String.Empty
    Private _Privatekey As String = String.Empty
    Private _KeyDescription As String = String.Empty

    Public Function PublicKey() As String
        Return _Publickey
    End Function
    Public Sub PublicKey(a As String)
        _Publickey = a
    End Sub

    Public Function PrivateKey() As String
        Return _Privatekey
    End Function
    Public Sub PrivateKey(a As String)
        _Privatekey = a
    End Sub

    Public Function PublicKeyData() As String
        ' Replace drops every occurrence of the tag. A key such as
        ' <RSAKeyValue><Modulus>..</Modulus><Exponent>..</Exponent></RSAKeyValue> therefore comes
        ' back as just the Modulus and Exponent elements, and the setter below wraps them again.
        Dim finalResult = PublicKey().Replace("<RSAKeyValue>", String.Empty)
        finalResult = finalResult.Replace("</RSAKeyValue>", String.Empty)
        Return finalResult
    End Function
    Public Sub PublicKeyData(a As String)
        _Publickey = "<RSAKeyValue>" & a & "</RSAKeyValue>"
    End Sub

    Public Function KeyDescription() As String
        Return _KeyDescription
    End Function
    Public Sub KeyDescription(a As String)
        _KeyDescription = a
    End Sub

    Public Function CreateRsaProvider() As RSACryptoServiceProvider
        Dim r As New RSACryptoServiceProvider
        ' Loads the private XML, so a private key must be set first, through Generate or
        ' PrivateKey. The caller owns the returned provider and should dispose it.
        r.FromXmlString(_Privatekey)
        Return r
    End Function

    Public Function ExportPublicKeyText() As String
        Return TextFormat.Format(StringResolver.ResolveString(-1111942734), PublicKeyData())
    End Function

    'Generates a public/private key pair
    Public Shared Function Generate(ByVal size As KeySize) As Keypair
        Try
            Using rsa As New RSACryptoServiceProvider(size)
                Dim kp As New Keypair
                ' Set before exporting so the key is not kept in a machine key container once
                ' Using disposes the provider; the Keypair keeps only the exported strings.
                rsa.PersistKeyInCsp = False
                kp.PrivateKey(rsa.ToXmlString(True))
                kp.PublicKey(rsa.ToXmlString(False))
                Return kp
            End Using
        Catch ex As Exception
            Throw New System.Exception("There was a problem generating the public/private key pair: " & ex.Message, ex)
        End Try
    End Function
    Public Enum KeySize
        Secret_4096_Bits = 4096
    End Enum

End Class
