''' <summary>
''' Carries one stored record: its integer ids, a name, a text payload, and separate server and
''' client timestamps. Each value is exposed through a getter Function and a setter Sub of the same
''' name.
''' </summary>
<Serializable()> _
Public NotInheritable Class PasswordRecord
    'This class contains the Online server's password record
    Private _PasswordRecordID As Integer
    ''' <summary>
    ''' The integer ids start at 0 and the two dates at the Date default, so a record whose setters
    ''' were never called reads as id 0.
    ''' </summary>
    Private _UserID As Integer
    Private _RecordName As String
    Private _PasswordData As String
    ''' <summary>
    ''' The server and client dates are kept apart; nothing here syncs them or compares them.
    ''' </summary>
    Private _RecordServerDate As Date
    Private _RecordClientDate As Date

    Public Function RecordId() As Integer
        Return _PasswordRecordID
    End Function
    Public Sub RecordId(a As Integer)
        _PasswordRecordID = a
    End Sub

    Public Function UserId() As Integer
        Return _UserID
    End Function
    Public Sub UserId(a As Integer)
        _UserID = a
    End Sub

    Public Function RecordName() As String
        Return _RecordName
    End Function
    Public Sub RecordName(a As String)
        _RecordName = a
    End Sub

    Public Function PasswordData() As String
        Return _PasswordData
    End Function
    Public Sub PasswordData(a As String)
        _PasswordData = a
    End Sub

    Public Function RecordServerDate() As Date
        Return _RecordServerDate
    End Function
    Public Sub RecordServerDate(a As Date)
        _RecordServerDate = a
    End Sub

    Public Function RecordClientDate() As Date
        Return _RecordClientDate
    End Function
    Public Sub RecordClientDate(a As Date)
        _RecordClientDate = a
    End Sub
End Class
