''' <summary>
''' Builds random strings by picking one-character strings from a list, with replacement, using a
''' shared SecureRandom. GeneratePassword uses a fixed list of 63 entries, plus 5 more when symbols
''' are asked for. GenerateCustomPassword assembles its list from selected groups and extra
''' characters. Both draw each position through NextRandom, with the list's last index as the
''' inclusive bound. DatabaseManager uses GeneratePassword to make item ids.
''' </summary>
Public NotInheritable Class PasswordGenerator

    ''' <summary>
    ''' One generator instance serves every call of both methods.
    ''' </summary>
    Private Shared _random As New SecureRandom()

    Public Shared Function GeneratePassword(ByVal intLength As Integer, ByVal addSymbols As Boolean) As String

        ' Its 63 base entries are exactly GenerateCustomPassword's haveUC, haveLC and haveNum
        ' groups, in the same order.
        Dim chars As List(Of String)
        Dim password As New System.Text.StringBuilder

        'Create list of characters
        chars = (New String() {
            StringResolver.ResolveString(-1111887993), StringResolver.ResolveString(-1111887937), StringResolver.ResolveString(-1111887945), StringResolver.ResolveString(-1111887953), StringResolver.ResolveString(-1111887961),
            StringResolver.ResolveString(-1111888033), StringResolver.ResolveString(-1111888041), StringResolver.ResolveString(-1111888049), StringResolver.ResolveString(-1111888057), StringResolver.ResolveString(-1111888001),
            StringResolver.ResolveString(-1111888009), StringResolver.ResolveString(-1111888017), StringResolver.ResolveString(-1111888025), StringResolver.ResolveString(-1111888097), StringResolver.ResolveString(-1111888105),
            StringResolver.ResolveString(-1111888113), StringResolver.ResolveString(-1111888121), StringResolver.ResolveString(-1111888065), StringResolver.ResolveString(-1111888073), StringResolver.ResolveString(-1111888081),
            StringResolver.ResolveString(-1111888089), StringResolver.ResolveString(-1111888673), StringResolver.ResolveString(-1111888681), StringResolver.ResolveString(-1111888689), StringResolver.ResolveString(-1111888697),
            StringResolver.ResolveString(-1111888689), StringResolver.ResolveString(-1111888641), StringResolver.ResolveString(-1111888649), StringResolver.ResolveString(-1111888657), StringResolver.ResolveString(-1111888665),
            StringResolver.ResolveString(-1111888737), StringResolver.ResolveString(-1111888745), StringResolver.ResolveString(-1111888753), StringResolver.ResolveString(-1111888761), StringResolver.ResolveString(-1111888705),
            StringResolver.ResolveString(-1111888713), StringResolver.ResolveString(-1111888721), StringResolver.ResolveString(-1111888729), StringResolver.ResolveString(-1111888801), StringResolver.ResolveString(-1111888809),
            StringResolver.ResolveString(-1111888817), StringResolver.ResolveString(-1111888825), StringResolver.ResolveString(-1111888769), StringResolver.ResolveString(-1111888777), StringResolver.ResolveString(-1111888785),
            StringResolver.ResolveString(-1111888793), StringResolver.ResolveString(-1111888865), StringResolver.ResolveString(-1111888873), StringResolver.ResolveString(-1111888881), StringResolver.ResolveString(-1111888889),
            StringResolver.ResolveString(-1111888833), StringResolver.ResolveString(-1111888841), StringResolver.ResolveString(-1111888849), StringResolver.ResolveString(-1111947548), StringResolver.ResolveString(-1111888857),
            StringResolver.ResolveString(-1111888417), StringResolver.ResolveString(-1111888425), StringResolver.ResolveString(-1111888433), StringResolver.ResolveString(-1111888441), StringResolver.ResolveString(-1111888385),
            StringResolver.ResolveString(-1111888393), StringResolver.ResolveString(-1111888401), StringResolver.ResolveString(-1111943128)}).ToList()

        'Symbols
        If addSymbols Then
            ' These five entries are the first five of GenerateCustomPassword's symbol group; with
            ' them each pick chooses among 68 entries instead of 63.
            chars.AddRange({StringResolver.ResolveString(-1111919669), StringResolver.ResolveString(-1111888409), StringResolver.ResolveString(-1111888481), StringResolver.ResolveString(-1111888489), StringResolver.ResolveString(-1111919661)})
        End If

        ' Last valid index: 62 without symbols, 67 with them.
        Dim intCharSetMaxValue As Integer = chars.Count - 1

        ' Runs intLength times with independent picks, so characters may repeat; a length of zero
        ' or less returns an empty string.
        For intChar As Integer = 1 To intLength
            'Random number generated from the length of the charset
            password.Append(chars.Item(NextRandom(0, intCharSetMaxValue)))
        Next
        Return password.ToString
    End Function

    ''' <summary>
    ''' Callers pass the last index as upto, and one is added before calling NextIntInRange, so
    ''' NextRandom(0, 62) passes 0 and 63.
    ''' </summary>
    Public Shared Function NextRandom(ByVal min As Integer, ByVal upto As Integer) As Integer
        Return _random.NextIntInRange(min, upto + 1)
    End Function

    ''' <summary>
    ''' Groups are appended in a fixed order: 27 entries for haveUC, 26 for haveLC, 10 for haveNum
    ''' and 11 for haveSym, then one entry per character of extraChars. With all four groups and no
    ''' extras the list has 74 entries.
    ''' </summary>
    Public Shared Function GenerateCustomPassword(ByVal length As Integer, ByVal haveUC As Boolean, ByVal haveLC As Boolean, ByVal haveNum As Boolean, ByVal haveSym As Boolean, ByVal extraChars As String) As String

        'Create list of characters
        Dim chars As New List(Of String)

        If haveUC Then
            chars.AddRange({
                StringResolver.ResolveString(-1111887993), StringResolver.ResolveString(-1111887937), StringResolver.ResolveString(-1111887945), StringResolver.ResolveString(-1111887953), StringResolver.ResolveString(-1111887961),
                StringResolver.ResolveString(-1111888033), StringResolver.ResolveString(-1111888041), StringResolver.ResolveString(-1111888049), StringResolver.ResolveString(-1111888057), StringResolver.ResolveString(-1111888001),
                StringResolver.ResolveString(-1111888009), StringResolver.ResolveString(-1111888017), StringResolver.ResolveString(-1111888025), StringResolver.ResolveString(-1111888097), StringResolver.ResolveString(-1111888105),
                StringResolver.ResolveString(-1111888113), StringResolver.ResolveString(-1111888121), StringResolver.ResolveString(-1111888065), StringResolver.ResolveString(-1111888073), StringResolver.ResolveString(-1111888081),
                StringResolver.ResolveString(-1111888089), StringResolver.ResolveString(-1111888673), StringResolver.ResolveString(-1111888681), StringResolver.ResolveString(-1111888689), StringResolver.ResolveString(-1111888697),
                StringResolver.ResolveString(-1111888689), StringResolver.ResolveString(-1111888641)})
        End If

        If haveLC Then
            chars.AddRange({
                StringResolver.ResolveString(-1111888649), StringResolver.ResolveString(-1111888657), StringResolver.ResolveString(-1111888665), StringResolver.ResolveString(-1111888737), StringResolver.ResolveString(-1111888745),
                StringResolver.ResolveString(-1111888753), StringResolver.ResolveString(-1111888761), StringResolver.ResolveString(-1111888705), StringResolver.ResolveString(-1111888713), StringResolver.ResolveString(-1111888721),
                StringResolver.ResolveString(-1111888729), StringResolver.ResolveString(-1111888801), StringResolver.ResolveString(-1111888809), StringResolver.ResolveString(-1111888817), StringResolver.ResolveString(-1111888825),
                StringResolver.ResolveString(-1111888769), StringResolver.ResolveString(-1111888777), StringResolver.ResolveString(-1111888785), StringResolver.ResolveString(-1111888793), StringResolver.ResolveString(-1111888865),
                StringResolver.ResolveString(-1111888873), StringResolver.ResolveString(-1111888881), StringResolver.ResolveString(-1111888889), StringResolver.ResolveString(-1111888833), StringResolver.ResolveString(-1111888841),
                StringResolver.ResolveString(-1111888849)})
        End If

        If haveNum Then
            chars.AddRange({
                StringResolver.ResolveString(-1111947548), StringResolver.ResolveString(-1111888857), StringResolver.ResolveString(-1111888417), StringResolver.ResolveString(-1111888425), StringResolver.ResolveString(-1111888433),
                StringResolver.ResolveString(-1111888441), StringResolver.ResolveString(-1111888385), StringResolver.ResolveString(-1111888393), StringResolver.ResolveString(-1111888401), StringResolver.ResolveString(-1111943128)})
        End If

        'Symbols
        If haveSym Then
            chars.AddRange({
                StringResolver.ResolveString(-1111919669), StringResolver.ResolveString(-1111888409), StringResolver.ResolveString(-1111888481), StringResolver.ResolveString(-1111888489), StringResolver.ResolveString(-1111919661),
                StringResolver.ResolveString(-1111888497), StringResolver.ResolveString(-1111888272), StringResolver.ResolveString(-1111888505), StringResolver.ResolveString(-1111888449), StringResolver.ResolveString(-1111888457),
                StringResolver.ResolveString(-1111888280)})
        End If

        'Do we have any extra characters
        If extraChars.Length > 0 Then
            'add extra characters
            Dim ca() As Char = extraChars.ToCharArray
            ' extraChars must not be Nothing, since its Length is read first. Each Char becomes a
            ' one-character String through the loop variable's type. Entries already in a selected
            ' group are not removed, so such a character is counted twice: in a list of 28 entries
            ' it is drawn with chance 2/28 rather than 1/28.
            For Each c As String In ca
                chars.Add(c)
            Next

        End If

        'Creating List of chars
        Dim password As System.Text.StringBuilder

        password = New System.Text.StringBuilder

        ' Last index of the assembled list, e.g. 73 with all four groups and no extras.
        Dim intCharSetMaxValue As Integer = chars.Count - 1

        ' Same independent-pick loop as GeneratePassword; a length of zero or less returns an
        ' empty string.
        For intChar As Integer = 1 To length
            'Random number generated from the length of the charset
            password.Append(chars.Item(NextRandom(0, intCharSetMaxValue)))
        Next

        Return password.ToString
    End Function

End Class
