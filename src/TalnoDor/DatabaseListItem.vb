''' <summary>
''' Serializable record of a name, a creation date and a modification date, shaped like DatabaseItem
''' but with its own name for the modification date; its Get/Set pairs store values unchecked,
''' leaving Nothing and Date.MinValue until set.
''' </summary>
<Serializable()> Public NotInheritable Class DatabaseListItem
    Private _Name As String
    Private _ModificationDate As Date
    Private _CreatedDate As Date

    Public Function GetName() As String
        Return _Name
    End Function

    Public Sub SetName(value As String)
        _Name = value
    End Sub

    Public Function GetModificationDate() As Date
        Return _ModificationDate
    End Function

    Public Sub SetModificationDate(value As Date)
        _ModificationDate = value
    End Sub

    Public Function GetCreatedDate() As Date
        Return _CreatedDate
    End Function

    Public Sub SetCreatedDate(value As Date)
        _CreatedDate = value
    End Sub

End Class
