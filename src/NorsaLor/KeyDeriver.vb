Imports System.Security.Cryptography
Imports System.Text

''' <summary>
''' Derives keys and Initialization Vectors from text (PBKDF2)
''' </summary>
Friend NotInheritable Class KeyDeriver

    ''' <summary>
    ''' Derives an Initialization Vector from a text, a salt and an iteration count
    ''' </summary>
    ''' <param name="length">The length of the vector in bytes</param>
    ''' <param name="init_vector">The text to derive the vector from</param>
    ''' <param name="salt">The salt</param>
    ''' <param name="iterations">The PBKDF2 iteration count</param>
    ''' <returns>The same bytes for the same arguments</returns>
    Public Shared Function String2InitVector(ByVal length As Integer, ByVal init_vector As String, ByVal salt As String, ByVal iterations As Integer) As Byte()
        Return DeriveBytes(init_vector, salt, iterations, length)
    End Function

    ''' <summary>
    ''' PBKDF2 (Rfc2898DeriveBytes) of a text; the salt text is hashed first, so a salt of any length may be given
    ''' </summary>
    ''' <param name="text">The password or text</param>
    ''' <param name="salt">The salt</param>
    ''' <param name="iterations">The PBKDF2 iteration count</param>
    ''' <param name="length">The number of bytes wanted</param>
    Friend Shared Function DeriveBytes(ByVal text As String, ByVal salt As String, ByVal iterations As Integer, ByVal length As Integer) As Byte()
        Using sha As SHA256 = SHA256.Create(),
              kdf As New Rfc2898DeriveBytes(text, sha.ComputeHash(Encoding.UTF8.GetBytes(salt)), iterations)
            Return kdf.GetBytes(length)
        End Using
    End Function

End Class
