''' <summary>
''' Hands out random numbers read from a 1024-byte pool that the cryptographic generator refills in
''' one call once it is used up. NextPositiveInt is the only reader of the pool; NextIntBelow,
''' NextIntInRange and NextDouble all build on it, while FillRandomBytes writes straight into the
''' caller's buffer.
''' </summary>
Friend NotInheritable Class SecureRandom

    Private _bits(1023) As Byte
    Private _intPosition As Integer
    Private _rndGenerator As New System.Security.Cryptography.RNGCryptoServiceProvider


#Region "Constructors"

    ''' <summary>
    ''' Creates an instance of the SecureRandom Class
    ''' </summary>
    Public Sub New()
        ' Starting at the end of the pool makes the first read call Fill.
        _intPosition = _bits.Length
    End Sub

#End Region

#Region "Functions"

    ''' <summary>
    ''' Returns a random non-negative Integer
    ''' </summary>
    Public Function NextPositiveInt() As Integer
        If _intPosition >= _bits.Length Then
            Fill()
        End If

        ' Each read takes four bytes, which gives 256 values per fill, and masking the sign bit
        ' keeps every value between 0 and Int32.MaxValue.
        Dim val As Integer = BitConverter.ToInt32(_bits, _intPosition) And &H7FFFFFFF
        _intPosition += 4

        Return val
    End Function

    Public Function NextIntBelow(ByVal maxValue As Integer) As Integer
        Return NextPositiveInt() Mod maxValue
    End Function

    Public Function NextIntInRange(ByVal minValue As Integer, ByVal maxValue As Integer) As Integer
        If maxValue < minValue Then
            Throw New ArgumentOutOfRangeException("maxValue must be greater than or equal to minValue")
        End If

        Dim range As Integer = maxValue - minValue
        If range = 0 Then
            Return minValue
        End If
        ' maxValue is exclusive: 5 and 10 give a range of 5, so the result is 5 plus 0 to 4.
        Return minValue + NextIntBelow(range)
    End Function

    Public Function NextDouble() As Double
        Return NextPositiveInt() / Int32.MaxValue
    End Function

#End Region

#Region "Subs"

    Private Sub Fill()
        _rndGenerator.GetBytes(_bits)
        _intPosition = 0
    End Sub

    Public Sub FillRandomBytes(ByVal buffer() As Byte)
        _rndGenerator.GetBytes(buffer)
    End Sub

#End Region

End Class
