''' <summary>
''' Serializable record of a name with its creation and modification dates, read and written only
''' through Get/Set method pairs that store values unchecked; until set, the name is Nothing and
''' both dates are Date.MinValue.
''' </summary>
<Serializable()> Public NotInheritable Class DatabaseItem
    Private _Name As String
    Private _CreatedDate As Date
    Private _ModifiedDate As Date

    Public Function GetName() As String
        Return _Name
    End Function

    Public Sub SetName(value As String)
        _Name = value
    End Sub

    Public Function GetCreatedDate() As Date
        Return _CreatedDate
    End Function

    Public Sub SetCreatedDate(value As Date)
        _CreatedDate = value
    End Sub

    Public Function GetModifiedDate() As Date
        Return _ModifiedDate
    End Function

    Public Sub SetModifiedDate(value As Date)
        _ModifiedDate = value
    End Sub

End Class
