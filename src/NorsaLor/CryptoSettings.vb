Public Class CryptoSettings

    ''' <summary>
    ''' Gets or sets the number of Feistel Network rounds to cycle
    ''' </summary>
    Public Shared Property FeistelRounds As Integer
        Get
            Return CryptoConfig.Feistel_Rounds
        End Get
        Set(value As Integer)
            CryptoConfig.Feistel_Rounds = value
        End Set
    End Property

End Class
