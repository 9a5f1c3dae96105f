Public NotInheritable Class PasswordRecord2

#Region "Variables"

    Private FirstHalfGuid As String
    Private SecondHalfGuid As String
    Private ThirdHalfGuid As String
    Private Largesalt As String
    Private Saltz As String
    Private _Url As String
    Private _Name As String
    Private _Password As String
    Private _UserName As String
    Private _Account As String

#End Region

    Public Function Url() As String
        Return _Url
    End Function
    Public Sub Url(a As String)
        _Url = a
    End Sub

    Public Function Name() As String
        Return _Name
    End Function
    Public Sub Name(a As String)
        _Name = a
    End Sub

    Public Function Password() As String
        Return _Password
    End Function
    Public Sub Password(a As String)
        _Password = a
    End Sub

    Public Function UserName() As String
        Return _UserName
    End Function
    Public Sub UserName(a As String)
        _UserName = a
    End Sub

    ''' <summary>
    ''' The browser the login was read from.
    ''' </summary>
    Public Function Account() As String
        Return _Account
    End Function
    Public Sub Account(a As String)
        _Account = a
    End Sub

End Class
