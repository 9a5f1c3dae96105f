Imports System
Imports System.Security.Cryptography

Friend Module AppState

    Public _isLoggedIn As Boolean = False
    Public _currentUser As TalnoDor.User = Nothing
    Public _status As New Logger

End Module
