Imports System.Windows.Forms
Imports System.Security.Cryptography
Imports System
Imports System.Text

' Passwords are persisted as base 64
' This class provides RSA encryption and decryption of base 64 encoded items
Public NotInheritable Class RsaCrypto

#Region "Public Methods"

    ' Encrypt --------------------------------------------------------------------------------------
    ' Convert a string to a byte array and send it to the rsa encryptor
    ' ----------------------------------------------------------------------------------------------
    Public Shared Function EncryptText(Base64String As String, _
        PublicKeyXML As String) As CipherBlob

        Try
            ' Convert the source string to a byte array
            Dim UnicodeEncoding As New UnicodeEncoding
            '  Return rsa encryption of base 64 byte array
            Return EncryptBytes(UnicodeEncoding.GetBytes(Base64String), PublicKeyXML)

        Catch Ex As System.Exception
            Throw New System.Exception( _
                "TrueRSA.Encrypt(String,String):" & vbCrLf & Ex.Message, Ex)
        End Try

    End Function

    ' Encrypt --------------------------------------------------------------------------------------
    ' Leverage encryption method to ecnrypt a byte array using a public key
    ' ----------------------------------------------------------------------------------------------
    Public Shared Function EncryptBytes(Base64ByteArray() As Byte, _
        PublicKeyXML As String) As CipherBlob

        Try
            ' Create a new RSA crypto object
            Using RSA As New RSACryptoServiceProvider
                ' Import the RSA parameters that were previously exported
                RSA.FromXmlString(PublicKeyXML)

                '  Return rsa encryption of base 64 byte array
                Return New CipherBlob( _
                    Encrypt(Base64ByteArray, RSA.ExportParameters(False), False))
            End Using

        Catch Ex As System.Exception
            Throw New System.Exception( _
                "TrueRSA.Encrypt(byte(),String):" & vbCrLf & Ex.Message, Ex)
        End Try

    End Function

    ' Decrypt --------------------------------------------------------------------------------------
    ' Leverage decryption to decrypt a byte array given the private key
    ' ----------------------------------------------------------------------------------------------
    Public Shared Function DecryptBytes(Base64ByteArray() As Byte, _
        PrivateKeyXML As String) As CipherBlob

        Try
            ' Create a new RSA crypto object
            Using RSA As New RSACryptoServiceProvider
                ' Import the RSA parameters that were previously exported
                RSA.FromXmlString(PrivateKeyXML)

                '  Return rsa decryption of the byte array
                Return New CipherBlob( _
                        Decrypt(Base64ByteArray, _
                        RSA.ExportParameters(True), False))
            End Using

        Catch Ex As System.Exception
            Throw New System.Exception( _
                "TrueRSA.Decrypt(JDS256CryptoKey,String):" & _
                vbCrLf & Ex.Message, Ex)
        End Try

    End Function

    ' Sign Data -----------------------------------------------------------------------------------
    ' Leverage sign function
    ' ---------------------------------------------------------------------------------------------
    Public Shared Function SignData(Base64Data As Byte(), _
        PrivateKeyXML As String) As Byte()

        Using RSA As New RSACryptoServiceProvider, SHA256 As New SHA256Managed
            RSA.FromXmlString(PrivateKeyXML)
            Dim dataHash() As Byte = SHA256.ComputeHash(Base64Data)

            Return RSA.SignHash(dataHash, CryptoConfig.MapNameToOID("SHA256"))
        End Using

    End Function

    ' verify byte array --------------------------------------------------------
    ' Use the RSA algorhythm to verify that the Hash was created by the 
    ' owner of the pub/pri key pair   It returns (true or false)
    ' ---------------------------------------------------------------------------
    Public Shared Function VerifySignature( _
    ByVal PublicKeyXML As String, _
    ByVal Base64Data As Byte(), _
    ByVal HashData As Byte()) As Boolean

        Try
            Using rsaObj As New RSACryptoServiceProvider, sha256Obj As New SHA256Managed
                rsaObj.FromXmlString(PublicKeyXML)
                Dim Base64DataHash() As Byte = sha256Obj.ComputeHash(Base64Data)
                Return rsaObj.VerifyHash(Base64DataHash, _
                    CryptoConfig.MapNameToOID("SHA256"), HashData)
            End Using
        Catch
            Return False
        End Try

    End Function

    ' Sign String ----------------------------------------------------------------
    ' Encode the string as a byte array and sign it
    ' ---------------------------------------------------------------------------
    Public Shared Function SignText(ByVal Base64Data As String, _
        ByVal PrivateKeyXML As String) As Byte()

        Dim b() As Byte = System.Text.Encoding.UTF8.GetBytes(Base64Data)
        Return SignData(b, PrivateKeyXML)

    End Function

    ' verify String ------------------------------------------------------------
    ' Verify the RSA Hash for String Data ( Encoded to a byte() )   This should
    ' be just a primitive data type
    ' ---------------------------------------------------------------------------
    Public Shared Function VerifyText( _
    ByVal PublicKeyXML As String, _
    ByVal Base64Data As String, _
    ByVal HashData As Byte()) As Boolean

        Dim b() As Byte = System.Text.Encoding.UTF8.GetBytes(Base64Data)
        Return VerifySignature(PublicKeyXML, b, HashData)

    End Function

    ' verify Base64 string -----------------------------------------------------
    ' Encoded the string as a byte array
    ' ---------------------------------------------------------------------------
    Public Shared Function VerifyBase64Text( _
        ByVal PublicKeyXML As String, _
        ByVal Base64Data As String, _
        ByVal Base64HashData As String) As Boolean

        Dim b() As Byte = System.Text.Encoding.UTF8.GetBytes(Base64Data)
        Dim bHash() As Byte = _
            System.Convert.FromBase64String(Base64HashData.Replace(" "c, "+"c))
        Return VerifySignature(PublicKeyXML, b, bHash)

    End Function

#End Region

#Region "Private Methods"

    ' Encode a raw byte array based on specific RSA Parameters ------------------
    Private Shared Function Encrypt(ByVal Base64ByteArray() As Byte, _
        ByVal RSAParam As RSAParameters, _
        ByVal DoOAEPPadding As Boolean) As Byte()

        Try
            Dim EncryptedByteArray() As Byte
            Using RSA As New RSACryptoServiceProvider
                ' Import the RSA parameters ( private or public, no matter )
                RSA.ImportParameters(RSAParam)
                ' Encrypt the byte array based on the imported RSA paramters
                EncryptedByteArray = RSA.Encrypt(Base64ByteArray, DoOAEPPadding)
            End Using
            Return EncryptedByteArray

        Catch ex As CryptographicException
            Throw New System.Exception( _
                "TrueRSA.Encrypt(byte(),rsaparam,bool):" & _
                vbCrLf & ex.Message, ex)
        End Try

    End Function
    ' Decode a raw byte array based on specific RSA Parameters ------------------
    Private Shared Function Decrypt(ByVal Base64ByteArray() As Byte, _
        ByVal RSAParam As RSAParameters, _
        ByVal DoOAEPPadding As Boolean) As Byte()

        Try
            Dim DecryptedByteArray() As Byte
            Using RSA As New RSACryptoServiceProvider
                ' Import the RSA parameters ( private or public, no matter )
                RSA.ImportParameters(RSAParam)
                ' decrypt the byte array based on the imported RSA paramters
                DecryptedByteArray = RSA.Decrypt(Base64ByteArray, DoOAEPPadding)
            End Using
            Return DecryptedByteArray

        Catch ex As CryptographicException
            Throw New System.Exception( _
                "TrueRSA.Decrypt(Byte(),RSAParam,Bool):" & _
                vbCrLf & ex.Message, ex)
        End Try

    End Function

#End Region

End Class
