Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' A Feistel Network block cipher on 16-byte blocks, chained (CBC) from Initial_Vector, with PKCS7 padding.
''' Every Encrypt/Decrypt call starts its chain from Initial_Vector, so chunks can be handled one by one.
''' </summary>
Friend Class BlockCipher

    Private Const BlockSize As Integer = 16

    Private Key As Byte()
    Private RoundKeys As UInteger()

    ''' <summary>
    ''' Gets or sets the 16-byte Initialization Vector
    ''' </summary>
    Public Property Initial_Vector As Byte()

    ''' <summary>
    ''' Gets or sets the input bytes of Encrypt() and Decrypt()
    ''' </summary>
    Public Property Plaintext As Byte()

    ''' <summary>
    ''' Gets or sets how many bytes of Plaintext are used
    ''' </summary>
    Public Property PlaintextLength As Integer

    ''' <summary>
    ''' Gets the result bytes of the last Encrypt() or Decrypt()
    ''' </summary>
    Public Property Ciphertext As New List(Of Byte)

    ''' <summary>
    ''' Derives the key from a password (PBKDF2)
    ''' </summary>
    ''' <param name="password">The Password</param>
    ''' <param name="salt">The salt</param>
    ''' <param name="iterations">The iteration count</param>
    Public Sub Initialize(ByVal password As String, ByVal salt As String, ByVal iterations As Integer)
        Key = KeyDeriver.DeriveBytes(password, salt, iterations, 32)
        RoundKeys = Nothing
    End Sub

    ''' <summary>
    ''' Encrypts PlaintextLength bytes of Plaintext into Ciphertext
    ''' </summary>
    Public Sub Encrypt()
        Ciphertext = EncryptBytes(Plaintext, PlaintextLength)
    End Sub

    ''' <summary>
    ''' Decrypts PlaintextLength bytes of Plaintext into Ciphertext
    ''' </summary>
    Public Sub Decrypt()
        Ciphertext = DecryptBytes(Plaintext, PlaintextLength)
    End Sub

    ''' <summary>
    ''' Encrypts a String
    ''' </summary>
    ''' <param name="text">The Plaintext String</param>
    ''' <returns>The Ciphertext as base64 text</returns>
    Public Function Encrypt(ByVal text As String) As String
        Dim data As Byte() = Encoding.UTF8.GetBytes(text)
        Return Convert.ToBase64String(EncryptBytes(data, data.Length).ToArray)
    End Function

    ''' <summary>
    ''' Decrypts a String
    ''' </summary>
    ''' <param name="text">The Ciphertext as base64 text</param>
    ''' <returns>The Plaintext String</returns>
    Public Function Decrypt(ByVal text As String) As String
        Dim data As Byte() = Convert.FromBase64String(text)
        Return Encoding.UTF8.GetString(DecryptBytes(data, data.Length).ToArray)
    End Function

#Region "Private Crypt Functions"
    ''' <summary>
    ''' Pads the data to a 16-byte multiple (at least one pad byte) and encrypts it block by block
    ''' </summary>
    Private Function EncryptBytes(ByVal data As Byte(), ByVal length As Integer) As List(Of Byte)
        Dim keys As UInteger() = GetRoundKeys()
        Dim pad As Integer = BlockSize - (length Mod BlockSize)
        Dim buffer(length + pad - 1) As Byte
        If length > 0 Then Array.Copy(data, buffer, length)
        For i As Integer = length To buffer.Length - 1
            buffer(i) = CByte(pad)
        Next

        Dim chain As Byte() = CheckedVector()
        Dim result As New List(Of Byte)(buffer.Length)
        For offset As Integer = 0 To buffer.Length - 1 Step BlockSize
            Dim block(BlockSize - 1) As Byte
            For i As Integer = 0 To BlockSize - 1
                block(i) = buffer(offset + i) Xor chain(i)
            Next
            ProcessBlock(block, keys, True)
            result.AddRange(block)
            chain = block
        Next
        Return result
    End Function

    ''' <summary>
    ''' Decrypts the data block by block and removes the padding.
    ''' When the padding is not valid (a wrong key) the decrypted bytes come back as they are.
    ''' </summary>
    Private Function DecryptBytes(ByVal data As Byte(), ByVal length As Integer) As List(Of Byte)
        If length Mod BlockSize <> 0 Then Throw New CryptographicException("The ciphertext length must be a multiple of 16 bytes.")
        Dim keys As UInteger() = GetRoundKeys()

        Dim chain As Byte() = CheckedVector()
        Dim result As New List(Of Byte)(length)
        For offset As Integer = 0 To length - 1 Step BlockSize
            Dim block(BlockSize - 1) As Byte
            Array.Copy(data, offset, block, 0, BlockSize)
            Dim nextChain As Byte() = CType(block.Clone(), Byte())
            ProcessBlock(block, keys, False)
            For i As Integer = 0 To BlockSize - 1
                result.Add(block(i) Xor chain(i))
            Next
            chain = nextChain
        Next

        If result.Count > 0 Then
            Dim pad As Integer = result(result.Count - 1)
            Dim valid As Boolean = pad >= 1 AndAlso pad <= BlockSize
            If valid Then
                For i As Integer = result.Count - pad To result.Count - 1
                    If result(i) <> pad Then valid = False
                Next
            End If
            If valid Then result.RemoveRange(result.Count - pad, pad)
        End If
        Return result
    End Function

    ''' <summary>
    ''' Runs the Feistel Network over one block: halves L (bytes 0-7) and R (bytes 8-15)
    ''' </summary>
    Private Shared Sub ProcessBlock(ByVal block As Byte(), ByVal keys As UInteger(), ByVal forward As Boolean)
        Dim l0 As UInteger = BitConverter.ToUInt32(block, 0), l1 As UInteger = BitConverter.ToUInt32(block, 4)
        Dim r0 As UInteger = BitConverter.ToUInt32(block, 8), r1 As UInteger = BitConverter.ToUInt32(block, 12)
        Dim rounds As Integer = keys.Length \ 2
        Dim f0, f1, t0, t1 As UInteger

        For n As Integer = 0 To rounds - 1
            If forward Then
                '(L, R) -> (R, L xor F(R))
                RoundFunction(r0, r1, keys(2 * n), keys(2 * n + 1), f0, f1)
                t0 = r0 : t1 = r1
                r0 = l0 Xor f0 : r1 = l1 Xor f1
                l0 = t0 : l1 = t1
            Else
                '(L, R) -> (R xor F(L), L), the rounds taken backwards
                Dim k As Integer = rounds - 1 - n
                RoundFunction(l0, l1, keys(2 * k), keys(2 * k + 1), f0, f1)
                t0 = l0 : t1 = l1
                l0 = r0 Xor f0 : l1 = r1 Xor f1
                r0 = t0 : r1 = t1
            End If
        Next

        Array.Copy(BitConverter.GetBytes(l0), 0, block, 0, 4)
        Array.Copy(BitConverter.GetBytes(l1), 0, block, 4, 4)
        Array.Copy(BitConverter.GetBytes(r0), 0, block, 8, 4)
        Array.Copy(BitConverter.GetBytes(r1), 0, block, 12, 4)
    End Sub

    ''' <summary>
    ''' The round function F: mixes a half block with the round key
    ''' </summary>
    Private Shared Sub RoundFunction(ByVal x0 As UInteger, ByVal x1 As UInteger, ByVal k0 As UInteger, ByVal k1 As UInteger, ByRef f0 As UInteger, ByRef f1 As UInteger)
        f0 = Mix(x0 Xor k0)
        f1 = Mix(x1 Xor k1 Xor f0)
        f0 = Mix(f0 Xor ((f1 << 7) Or (f1 >> 25)) Xor k1)
    End Sub

    ''' <summary>
    ''' A 32-bit avalanche mix (xor-shift and multiply, kept to 32 bits)
    ''' </summary>
    Private Shared Function Mix(ByVal h As UInteger) As UInteger
        h = h Xor (h >> 16)
        h = CUInt((CULng(h) * &H85EBCA6BUL) And &HFFFFFFFFUL)
        h = h Xor (h >> 13)
        h = CUInt((CULng(h) * &HC2B2AE35UL) And &HFFFFFFFFUL)
        Return h Xor (h >> 16)
    End Function

    ''' <summary>
    ''' Expands the key into two 32-bit words per round (HMAC-SHA256 of the round number); kept until the round count changes
    ''' </summary>
    Private Function GetRoundKeys() As UInteger()
        If Key Is Nothing Then Throw New InvalidOperationException("Initialize must be called first.")
        Dim rounds As Integer = CryptoConfig.Feistel_Rounds
        If RoundKeys Is Nothing OrElse RoundKeys.Length <> 2 * rounds Then
            Dim keys(2 * rounds - 1) As UInteger
            Using hmac As New HMACSHA256(Key)
                For n As Integer = 0 To rounds - 1
                    Dim d As Byte() = hmac.ComputeHash(BitConverter.GetBytes(n))
                    keys(2 * n) = BitConverter.ToUInt32(d, 0)
                    keys(2 * n + 1) = BitConverter.ToUInt32(d, 4)
                Next
            End Using
            RoundKeys = keys
        End If
        Return RoundKeys
    End Function

    ''' <summary>
    ''' Returns Initial_Vector after checking it is 16 bytes
    ''' </summary>
    Private Function CheckedVector() As Byte()
        If Initial_Vector Is Nothing OrElse Initial_Vector.Length <> BlockSize Then Throw New CryptographicException("The Initialization Vector must be 16 bytes.")
        Return Initial_Vector
    End Function
#End Region

End Class
