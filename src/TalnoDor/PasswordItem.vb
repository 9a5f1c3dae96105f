' Defines a serializable vault entry and a wrapper that holds a list of them. Each field is read
' through a no-argument Function and written through a one-argument Sub of the same name.
' PasswordItems starts with an empty list, so Items() can be used right after construction.
Imports System.Runtime.Serialization

<Serializable()> _
Public NotInheritable Class PasswordItem
    ''' <summary>
    ''' The string fields start as Nothing and the dates as the Date default until a setter runs.
    ''' </summary>
    Private _InternalID As String
    Private _SiteName As String
    Private _UserName As String
    Private _Password As String
    Private _Email As String
    Private _Description As String
    Private _DateAdded As Date
    Private _DateModified As Date
    ''' <summary>
    ''' OptionalField lets a serialized stream that lacks these two fields still deserialize,
    ''' leaving False and Nothing.
    ''' </summary>
    <OptionalField> Public DeletedItem As Boolean
    <OptionalField> Public Notes As String

    Public Function InternalId() As String
        Return _InternalID
    End Function
    Public Sub InternalId(a As String)
        _InternalID = a
    End Sub

    Public Function SiteName() As String
        Return _SiteName
    End Function
    Public Sub SiteName(a As String)
        _SiteName = a
    End Sub

    Public Function UserName() As String
        Return _UserName
    End Function
    Public Sub UserName(a As String)
        _UserName = a
    End Sub

    Public Function Password() As String
        Return _Password
    End Function
    Public Sub Password(a As String)
        _Password = a
    End Sub

    Public Function Email() As String
        Return _Email
    End Function
    Public Sub Email(a As String)
        _Email = a
    End Sub

    Public Function Description() As String
        Return _Description
    End Function
    Public Sub Description(a As String)
        _Description = a
    End Sub

    Public Function DateAdded() As Date
        Return _DateAdded
    End Function
    Public Sub DateAdded(a As Date)
        _DateAdded = a
    End Sub

    Public Function DateModified() As Date
        Return _DateModified
    End Function
    Public Sub DateModified(a As Date)
        _DateModified = a
    End Sub
End Class

<Serializable()> _
Public NotInheritable Class PasswordItems
    Private _PasswordItems As List(Of PasswordItem)
    ''' <summary>
    ''' Returns the list itself rather than a copy, so calling Add or Remove on the result changes
    ''' this collection.
    ''' </summary>
    Public Function Items() As List(Of PasswordItem)
        Return _PasswordItems
    End Function
    Public Sub Items(a As List(Of PasswordItem))
        _PasswordItems = a
    End Sub

    Sub New()
        ' Goes through the setter. A later Items(Nothing) would make Items() return Nothing.
        Items(New List(Of PasswordItem))
    End Sub

End Class
