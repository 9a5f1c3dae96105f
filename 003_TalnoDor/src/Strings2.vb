Public NotInheritable Class Strings2

    Private Shared DefaultText As String = StringResolver.ResolveString(-1111942676)

End Class
