''' <summary>
''' Scores the strength of a password.
''' </summary>
Public NotInheritable Class PasswordAnalyzer

    Public Enum PasswordScore
        Blank = 0
        VeryWeak = 1
        Weak = 2
        Medium = 3
        Strong = 4
        VeryStrong = 5
    End Enum

    ''' <summary>
    ''' One point for a length of 8, one more for 12, and one for each of: both upper and lower case
    ''' letters, a digit, a symbol; at most 5.
    ''' </summary>
    Public Shared Function PasswordStrength(ByVal password As String) As PasswordScore
        If String.IsNullOrEmpty(password) Then Return PasswordScore.Blank
        Dim score As Integer = 1
        If password.Length >= 8 Then score += 1
        If password.Length >= 12 Then score += 1
        If password.Any(AddressOf Char.IsUpper) AndAlso password.Any(AddressOf Char.IsLower) Then score += 1
        If password.Any(AddressOf Char.IsDigit) Then score += 1
        If password.Any(Function(c) Not Char.IsLetterOrDigit(c)) Then score += 1
        Return CType(Math.Min(score, 5), PasswordScore)
    End Function

End Class
