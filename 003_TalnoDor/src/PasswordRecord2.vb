Public NotInheritable Class PasswordRecord2

#Region "Variables"

    Private FirstHalfGuid As String
    Private SecondHalfGuid As String
    Private ThirdHalfGuid As String
    Private Largesalt As String
    Private Saltz As String

#End Region

End Class
