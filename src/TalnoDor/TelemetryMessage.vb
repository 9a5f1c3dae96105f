''' <summary>
''' Holds one telemetry event as a category, name, details, a sent flag and a user date. Each value
''' is read by a getter Function and written by a setter Sub of the same name.
''' </summary>
<Serializable()> _
Public NotInheritable Class TelemetryMessage
    Private _Category As String
    Private _Name As String
    Private _Details As String
    ''' <summary>
    ''' Starts False on a new instance; only the Sent setter changes it.
    ''' </summary>
    Private _Sent As Boolean
    Private _UserDate As Date

    Public Function Category() As String
        Return _Category
    End Function
    Public Sub Category(a As String)
        _Category = a
    End Sub

    Public Function Name() As String
        Return _Name
    End Function
    Public Sub Name(a As String)
        _Name = a
    End Sub

    Public Function Details() As String
        Return _Details
    End Function
    Public Sub Details(a As String)
        _Details = a
    End Sub

    Public Function Sent() As Boolean
        Return _Sent
    End Function
    Public Sub Sent(a As Boolean)
        _Sent = a
    End Sub

    Public Function UserDate() As Date
        Return _UserDate
    End Function
    Public Sub UserDate(a As Date)
        _UserDate = a
    End Sub
End Class
