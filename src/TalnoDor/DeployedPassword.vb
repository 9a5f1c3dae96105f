''' <summary>
''' Serializable record for one deployed password linking a sender to a recipient, holding a numeric
''' record ID, recipient and sender user IDs, the sender's email, five string values for the
''' encrypted password, IV, salt, iteration count and password data, and a deploy date. Each field
''' has a Get/Set method pair that reads or stores it directly with no checks, so IDs stay 0,
''' strings Nothing and the date Date.MinValue until set. The iteration count is held as a string,
''' so a caller needing a number must parse it. Setters may run in any order.
''' </summary>
<Serializable()> Public NotInheritable Class DeployedPassword

    Private _DeployedPasswordID As Integer
    Private _RecipientUserID As Integer
    Private _SenderUserID As Integer
    Private _SenderUserEmail As String
    Private _EncryptedPassword As String
    Private _EncryptedIV As String
    Private _EncryptedSalt As String
    Private _EncryptedIterations As String
    Private _EncryptedPasswordData As String
    Private _DeployDate As Date

    Public Function GetDeployedPasswordId() As Integer
        Return _DeployedPasswordID
    End Function

    Public Sub SetDeployedPasswordId(value As Integer)
        _DeployedPasswordID = value
    End Sub

    Public Function GetRecipientUserId() As Integer
        Return _RecipientUserID
    End Function

    Public Sub SetRecipientUserId(value As Integer)
        _RecipientUserID = value
    End Sub

    Public Function GetSenderUserId() As Integer
        Return _SenderUserID
    End Function

    Public Sub SetSenderUserId(value As Integer)
        _SenderUserID = value
    End Sub

    Public Function GetSenderUserEmail() As String
        Return _SenderUserEmail
    End Function

    Public Sub SetSenderUserEmail(value As String)
        _SenderUserEmail = value
    End Sub

    Public Function GetEncryptedPassword() As String
        Return _EncryptedPassword
    End Function

    Public Sub SetEncryptedPassword(value As String)
        _EncryptedPassword = value
    End Sub

    Public Function GetEncryptedIv() As String
        Return _EncryptedIV
    End Function

    Public Sub SetEncryptedIv(value As String)
        _EncryptedIV = value
    End Sub

    Public Function GetEncryptedSalt() As String
        Return _EncryptedSalt
    End Function

    Public Sub SetEncryptedSalt(value As String)
        _EncryptedSalt = value
    End Sub

    Public Function GetEncryptedIterations() As String
        Return _EncryptedIterations
    End Function

    Public Sub SetEncryptedIterations(value As String)
        _EncryptedIterations = value
    End Sub

    Public Function GetEncryptedPasswordData() As String
        Return _EncryptedPasswordData
    End Function

    Public Sub SetEncryptedPasswordData(value As String)
        _EncryptedPasswordData = value
    End Sub

    Public Function GetDeployDate() As Date
        Return _DeployDate
    End Function

    Public Sub SetDeployDate(value As Date)
        _DeployDate = value
    End Sub

End Class
