''' <summary>
''' Holds one account's profile: identity, API key, registration details, premium and deployment
''' settings, and a free-trial flag. Each field has a getter Function and a setter Sub of the same
''' name. GetIsTrial, IsAuthenticated and GetSharedKey are extra read-only views over the trial,
''' deployment and email fields.
''' </summary>
<Serializable()> _
Public NotInheritable Class User
    Private _UserID As Integer
    Private _Email As String
    Private _ApiKey As String
    ''' <summary>
    ''' The registration date is kept as a String, unlike the Date-typed expiration and send dates,
    ''' so no date parsing or validation happens here.
    ''' </summary>
    Private _RegistrationDate As String
    Private _RegistrationIP As String
    Private _PremiumPurchased As Boolean
    ''' <summary>
    ''' PremiumPurchased and PremiumExpiration are separate fields; nothing here checks one against
    ''' the other or against the current time.
    ''' </summary>
    Private _PremiumExpiration As Date
    Private _ApiKeyLastSendDate As Date
    Private _DeployFeaturesEnabled As Boolean
    Private _DeployPublicKey As String
    Private _DeployPrivateKeyEncrypted As String
    ''' <summary>
    ''' OptionalField lets a stream that lacks this field still deserialize, leaving it False.
    ''' </summary>
    <System.Runtime.Serialization.OptionalField()> _
    Private _PerformFreeTrialProcess As Boolean

    Public Function UserId() As Integer
        Return _UserID
    End Function
    Public Sub UserId(a As Integer)
        _UserID = a
    End Sub

    Public Function Email() As String
        Return _Email
    End Function
    Public Sub Email(a As String)
        _Email = a
    End Sub

    Public Function ApiKey() As String
        Return _ApiKey
    End Function
    Public Sub ApiKey(a As String)
        _ApiKey = a
    End Sub

    Public Function RegistrationDate() As String
        Return _RegistrationDate
    End Function
    Public Sub RegistrationDate(a As String)
        _RegistrationDate = a
    End Sub

    Public Function RegistrationIp() As String
        Return _RegistrationIP
    End Function
    Public Sub RegistrationIp(a As String)
        _RegistrationIP = a
    End Sub

    Public Function PremiumPurchased() As Boolean
        Return _PremiumPurchased
    End Function
    Public Sub PremiumPurchased(a As Boolean)
        _PremiumPurchased = a
    End Sub

    Public Function PremiumExpiration() As Date
        Return _PremiumExpiration
    End Function
    Public Sub PremiumExpiration(a As Date)
        _PremiumExpiration = a
    End Sub

    Public Function ApiKeyLastSendDate() As Date
        Return _ApiKeyLastSendDate
    End Function
    Public Sub ApiKeyLastSendDate(a As Date)
        _ApiKeyLastSendDate = a
    End Sub

    Public Function DeployFeaturesEnabled() As Boolean
        Return _DeployFeaturesEnabled
    End Function
    Public Sub DeployFeaturesEnabled(a As Boolean)
        _DeployFeaturesEnabled = a
    End Sub

    Public Function DeployPublicKey() As String
        Return _DeployPublicKey
    End Function
    Public Sub DeployPublicKey(a As String)
        _DeployPublicKey = a
    End Sub

    Public Function DeployPrivateKeyEncrypted() As String
        Return _DeployPrivateKeyEncrypted
    End Function
    Public Sub DeployPrivateKeyEncrypted(a As String)
        _DeployPrivateKeyEncrypted = a
    End Sub

    ''' <summary>
    ''' True once the user has used the free trial.
    ''' </summary>
    Public Function PerformFreeTrialProcess() As Boolean
        Return _PerformFreeTrialProcess
    End Function
    Public Sub PerformFreeTrialProcess(a As Boolean)
        _PerformFreeTrialProcess = a
    End Sub

    Public Function GetIsTrial() As Boolean
        ' Reads the same field as PerformFreeTrialProcess(), so the two always agree; after
        ' PerformFreeTrialProcess(True), this also returns True.
        Return _PerformFreeTrialProcess
    End Function

    ''' <summary>
    ''' The shared features are open only to users with deployment enabled.
    ''' </summary>
    Public Function IsAuthenticated() As Boolean
        ' Reads the same flag as DeployFeaturesEnabled(), so calling DeployFeaturesEnabled(False)
        ' makes this return False too.
        Return _DeployFeaturesEnabled
    End Function

    Public Function GetSharedKey() As String
        ' Reads the same field as Email(), so changing the email through Email(a) also changes
        ' this value.
        Return _Email
    End Function
End Class
