''' <summary>
''' Holds the settings the block cipher reads (CryptoSettings is the public face of it)
''' </summary>
Friend NotInheritable Class CryptoConfig

    ''' <summary>
    ''' Gets or sets the number of Feistel Network rounds per block
    ''' </summary>
    Public Shared Property Feistel_Rounds As Integer = 16

End Class
