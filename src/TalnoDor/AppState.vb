Imports System
Imports System.Security.Cryptography

''' <summary>
''' Process-wide fields that other classes read and set; login starts False and both User references
''' start as Nothing.
''' </summary>
Friend Module AppState

    Public _isLoggedIn As Boolean = False
    Public _currentUser As TalnoDor.User = Nothing
    Public _status As New Logger
    Public Mailer As New Mailer
    Public PremiumLicence As TalnoDor.User = Nothing

End Module
