Imports Xunit

''' <summary>
''' The block cipher and the key derivation, below the licence check
''' </summary>
Public Class CipherTests

    ''' <summary>
    ''' Builds a cipher with salt "salt", 10 iterations and a 16-byte vector derived from "iv" under
    ''' the same salt, so two ciphers made from one password encrypt and decrypt alike.
    ''' </summary>
    Private Shared Function NewCipher(password As String) As BlockCipher
        Dim c As New BlockCipher
        c.Initialize(password, "salt", 10)
        c.Initial_Vector = KeyDeriver.String2InitVector(16, "iv", "salt", 10)
        Return c
    End Function

    ''' <summary>
    ''' Both directions read their output from Ciphertext, so a decryption's result is expected
    ''' there too; PlaintextLength always covers the whole array.
    ''' </summary>
    Private Shared Function Run(c As BlockCipher, data As Byte(), encrypt As Boolean) As Byte()
        c.Plaintext = data
        c.PlaintextLength = data.Length
        If encrypt Then c.Encrypt() Else c.Decrypt()
        Return c.Ciphertext.ToArray
    End Function

    <Fact>
    Public Sub BytesRoundTripOverSeveralBlocks()
        Dim data As Byte() = Enumerable.Range(0, 40).Select(Function(i) CByte(i)).ToArray
        Dim c As BlockCipher = NewCipher("pw")
        Dim enc As Byte() = Run(c, data, True)
        ' 40 bytes fill two 16-byte blocks and start a third, so the output is padded to 3 × 16 =
        ' 48 bytes.
        Assert.Equal(48, enc.Length)
        Assert.NotEqual(data, enc.Take(40).ToArray)
        ' Decrypting all 48 bytes must give back exactly the 40 input bytes with the padding gone;
        ' the same cipher object serves both ways.
        Assert.Equal(data, Run(c, enc, False))
    End Sub

    <Fact>
    Public Sub StringRoundTripsThroughBase64()
        Dim c As BlockCipher = NewCipher("pw")
        Dim enc As String = c.Encrypt("Grüße, Feistel")
        Assert.Equal("Grüße, Feistel", c.Decrypt(enc))
    End Sub

    <Fact>
    Public Sub FifteenByteChunkGivesOneBlockAndBack()
        Dim chunk As Byte() = Enumerable.Repeat(CByte(7), 15).ToArray
        Dim c As BlockCipher = NewCipher("pw")
        Dim enc As Byte() = Run(c, chunk, True)
        ' 15 bytes fit in one 16-byte block, so the output is 16 bytes, not 32.
        Assert.Equal(16, enc.Length)
        Assert.Equal(chunk, Run(c, enc, False))
    End Sub

    <Fact>
    Public Sub WrongPasswordDoesNotGiveThePlaintext()
        Dim data As Byte() = Enumerable.Range(0, 20).Select(Function(i) CByte(i)).ToArray
        Dim enc As Byte() = Run(NewCipher("right"), data, True)
        ' Decryption under another password is expected to finish without throwing, so only the
        ' result's inequality is asserted.
        Assert.NotEqual(data, Run(NewCipher("wrong"), enc, False))
    End Sub

    <Fact>
    Public Sub InitVectorIsDeterministicAndSaltBound()
        Dim iv As Byte() = KeyDeriver.String2InitVector(16, "iv", "salt", 10)
        Assert.Equal(iv, KeyDeriver.String2InitVector(16, "iv", "salt", 10))
        Assert.NotEqual(iv, KeyDeriver.String2InitVector(16, "iv", "other salt", 10))
    End Sub

End Class
