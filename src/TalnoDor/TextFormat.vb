Public NotInheritable Class TextFormat

    Private Shared DefaultText As String = StringResolver.ResolveString(-1111942676)

    ''' <summary>
    ''' Replaces each format item {n} in the text with the matching value.
    ''' </summary>
    Public Shared Function Format(ByVal text As String, ByVal ParamArray values() As Object) As String
        Return String.Format(text, values)
    End Function

End Class
