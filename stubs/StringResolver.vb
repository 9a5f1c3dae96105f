' Stand-in for the obfuscator's string-lookup runtime (outside code). It decodes nothing:
' each hidden string is returned as its own number's decimal text, a stable token.
Imports System.Globalization

Public NotInheritable Class StringResolver

    Public Shared Function ResolveString(ByVal n As Integer) As String
        Return n.ToString(CultureInfo.InvariantCulture)
    End Function

End Class
