Imports System
Imports System.Collections.Generic

<Serializable()> Public NotInheritable Class DatabaseList
    ''' <summary>
    ''' Starts as an empty list from the constructor, but SetItems may replace it with any list,
    ''' even Nothing.
    ''' </summary>
    Private _DatabaseList As List(Of DatabaseItem)

    Public Sub New()
        _DatabaseList = New List(Of DatabaseItem)
    End Sub

    ''' <summary>
    ''' Hands back the stored list itself, so a caller's changes to it change this object's
    ''' contents.
    ''' </summary>
    Public Function GetItems() As List(Of DatabaseItem)
        Return _DatabaseList
    End Function

    Public Sub SetItems(value As List(Of DatabaseItem))
        _DatabaseList = value
    End Sub
End Class
