''' <summary>
''' Holds the settings the block cipher reads (CryptoSettings is the public face of it)
''' </summary>
Friend NotInheritable Class CryptoConfig

    Private Shared _rounds As Integer = 16

    ''' <summary>
    ''' Gets or sets the number of Feistel Network rounds per block (at least 2, 16 by default)
    ''' </summary>
    Public Shared Property Feistel_Rounds As Integer
        Get
            Return _rounds
        End Get
        Set(value As Integer)
            If value < 2 Then Throw New ArgumentOutOfRangeException(NameOf(value), "A Feistel Network needs at least 2 rounds.")
            _rounds = value
        End Set
    End Property

End Class
