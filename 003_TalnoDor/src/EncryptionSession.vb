Public NotInheritable Class EncryptionSession

    Public Property Password As String = String.Empty
    Public Property LargeSalt As String = AppConstants.LargeSalt
    Public Property Salt As String = AppConstants.Salt
    Public Property Rounds As Integer = AppConstants.Rounds

    Private cipher As AesCipher
    Private cryptor As NorsaLor.StringCryptor

#Region "Constructors"

    ''' <summary>
    ''' Creates a new encryption session using the specified password, largesalt, saltz, and rounds
    ''' </summary>
    ''' <param name="Password">The master password for which to encrypt/decrypt the data</param>
    ''' <param name="Largesalt">The large salt that is not stored in the database</param>
    ''' <param name="Saltz">The salt that the database keeps</param>
    ''' <param name="Rounds">The number of rounds to use in the encryption/decryption</param>
    Public Sub New(ByVal Password As String, ByVal Largesalt As String, ByVal Saltz As String, ByVal Rounds As Integer)

        Me.Password = Password
        Me.LargeSalt = Largesalt
        Me.Salt = Saltz
        Me.Rounds = Rounds

        cipher = New AesCipher(Me.Salt, Me.Rounds, Me.LargeSalt)
        NorsaLor.CryptoSettings.FeistelRounds = 24
        cryptor = New NorsaLor.StringCryptor(Password, Saltz, Largesalt, Rounds)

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

End Class
