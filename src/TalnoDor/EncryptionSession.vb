Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary

Public NotInheritable Class EncryptionSession

    Public Property Password As String = String.Empty
    Public Property LargeSalt As String = AppConstants.LargeSalt
    Public Property Salt As String = AppConstants.Salt
    Public Property Rounds As Integer = AppConstants.Iterations

    Private cipher As AesCipher
    Private cryptor As NorsaLor.StringCryptor

#Region "Constructors"

    ''' <summary>
    ''' Creates a new encryption session using the specified password, large salt, salt and rounds
    ''' </summary>
    ''' <param name="Password">The master password for which to encrypt/decrypt the data</param>
    ''' <param name="Largesalt">The large salt that is not stored in the database</param>
    ''' <param name="Salt">The salt that the database keeps</param>
    ''' <param name="Rounds">The number of rounds to use in the encryption/decryption</param>
    Public Sub New(ByVal Password As String, ByVal Largesalt As String, ByVal Salt As String, ByVal Rounds As Integer)

        Me.Password = Password
        Me.LargeSalt = Largesalt
        Me.Salt = Salt
        Me.Rounds = Rounds

        cipher = New AesCipher(Me.Salt, Me.Rounds, Me.LargeSalt)
        NorsaLor.CryptoSettings.FeistelRounds = 24
        cryptor = New NorsaLor.StringCryptor(Password, Salt, Largesalt, Rounds)

    End Sub

    ''' <summary>
    ''' Creates a new encryption session using the specified password and the default salts and rounds
    ''' </summary>
    ''' <param name="Password">The master password for which to encrypt/decrypt the data</param>
    Public Sub New(ByVal Password As String)

        Me.Password = Password

        cipher = New AesCipher(Me.Salt, Me.Rounds, Me.LargeSalt)
        cryptor = New NorsaLor.StringCryptor(Password, Me.Salt, Me.LargeSalt, Me.Rounds)

    End Sub

#End Region

#Region "Serialization"

    ''' <summary>
    ''' Serializes an object, encrypts it with the master password and writes it to a file as text.
    ''' With the "AES + Feistel" algorithm, NorsaLor encrypts the AES text once more.
    ''' </summary>
    Public Sub SerializeAndEncrypt(Of T)(ByVal obj As T, ByVal path As String)
        Using stream As New MemoryStream
            Dim formatter As New BinaryFormatter
            formatter.Serialize(stream, obj)
            Dim text As String = cipher.Encrypt(Convert.ToBase64String(stream.ToArray()), Password)
            If My.Settings.CryptoAlgorithm = "AES + Feistel" Then text = cryptor.EncryptString(text)
            File.WriteAllText(path, text)
        End Using
    End Sub

    ''' <summary>
    ''' Reads a file written by SerializeAndEncrypt and returns its object.
    ''' </summary>
    ''' <returns>The object, or Nothing when the keys are wrong</returns>
    Public Function DeserializeAndDecrypt(Of T)(ByVal path As String) As T
        Return DecryptString(Of T)(File.ReadAllText(path))
    End Function

    ''' <summary>
    ''' Decrypts text written by SerializeAndEncrypt and returns its object.
    ''' </summary>
    ''' <returns>The object, or Nothing when the keys are wrong</returns>
    Public Function DecryptString(Of T)(ByVal text As String) As T
        If My.Settings.CryptoAlgorithm = "AES + Feistel" Then text = cryptor.DecryptString(text)
        Try
            Using stream As New MemoryStream(Convert.FromBase64String(cipher.Decrypt(text, Password)))
                Dim formatter As New BinaryFormatter
                Return CType(formatter.Deserialize(stream), T)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

#End Region

End Class
