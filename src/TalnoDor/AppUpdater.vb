''' <summary>
''' Downloads a file into the user folder, starts it as a new process with command-line flags, and
''' lets the running program read those flags back from its own arguments. IsServiceHealthy asks the
''' server for a number, and a failed request or a reply that is not a number counts as unhealthy.
''' Each caught failure is logged through AppState._status and stored in one shared message that
''' GetLastError returns; the shared constructor empties it before first use. CheckForUpdate and
''' LaunchUpdater build the same path under the user folder, so a download has to succeed before
''' LaunchUpdater can start the file.
''' </summary>
Public NotInheritable Class AppUpdater

    Private Shared Errormsg As String

    Shared Sub New()

        Dim msg As String = String.Empty
        SetLastError(msg)

    End Sub

#Region "Functions"

    Public Shared Function GetLastError() As String

        Return Errormsg

    End Function

    Public Shared Sub SetLastError(ByVal Message As String)

        Errormsg = Message

    End Sub

    Public Shared Function IsServiceHealthy() As Boolean

        Dim Strength = GetPasswordStrength()

        ' Only a reply above 150 counts: "151" gives True, "150" gives False, and the -1 returned
        ' on any failure gives False.
        If Strength > 150 Then
            Return True
        Else
            Return False
        End If

    End Function

    Public Shared Function CheckForUpdate() As Boolean

        Dim name = PathHelper.GetUserFolder & StringResolver.ResolveString(-1111889706)
        Dim url = StringResolver.ResolveString(-1111889724)
        ' This is passed as DownloadFile's error prefix, so a failed download returns it joined to
        ' the exception message.
        Dim options = StringResolver.ResolveString(-1111889769)
        Dim deploy As String = CryptoService.DownloadFile(url, name, options)

        ' DownloadFile returns the string resolved from this same id on success, so any other text
        ' is an error message, which is then logged and kept.
        If deploy = StringResolver.ResolveString(-1111924432) Then
            Return True
        Else
            AppState._status.Log(StringResolver.ResolveString(-1111889786), "EVK", deploy)
            SetLastError(deploy)
            Return False
        End If

    End Function

    Public Shared Function LaunchUpdater(ByVal RestartAsAdmin As Boolean) As Boolean

        ' The executable path is quoted so that a path with spaces reaches the new process as one
        ' argument.
        Dim args As String = "/CheckSelf " & """" & Application.ExecutablePath & """" & " " & "/AutoUpdate"
        Dim cmd As String = PathHelper.GetUserFolder & StringResolver.ResolveString(-1111889706)

        ' Flags are appended in this order: /INSTALL only when the AutoUpdateEnabled setting is
        ' on, then RunAsAdmin only when asked for.
        If My.Settings.AutoUpdateEnabled Then
            args &= " /INSTALL"
        End If

        If RestartAsAdmin Then
            args &= " RunAsAdmin" & """"
        End If

        Try
            ' A missing or unstartable file throws here and ends in the Catch, which logs it and
            ' returns False.
            Process.Start(cmd, args)
            Return True
        Catch ex As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111889804), "EVK", ex.Message)
            SetLastError(ex.Message)
            Return False
        End Try

    End Function

    Private Shared Function GetPasswordStrength() As Integer

        Try
            Dim name As String = StringResolver.ResolveString(-1111889821)
            Dim str As String = CryptoService.GetRequest(StringResolver.ResolveString(-1111923968) & "Script.php?" & name, String.Empty)

            ' GetRequest gives an empty prefix plus the exception text on failure; CInt of that
            ' text throws and ends in the Catch below, which returns -1.
            Dim strength As Integer = CInt(str)

            Return strength

        Catch ex As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111889908), "EVK", ex.Message)
            SetLastError(ex.Message)
            Return -1
        End Try

    End Function

    ''' <summary>
    ''' Looks at every argument, including the executable path at index 0, and matches any argument
    ''' that begins with the flag text.
    ''' </summary>
    Public Shared Function HasCheckSelfFlag() As Boolean

        Dim args() As String = System.Environment.GetCommandLineArgs

        For Each a As String In args
            If a.StartsWith("/CheckSelf") Then
                Return True
            End If
        Next

        Return False

    End Function

    Public Shared Function HasAutoUpdateFlag() As Boolean

        Dim args() As String = System.Environment.GetCommandLineArgs

        For Each a As String In args
            If a.StartsWith("/AutoUpdate") Then
                Return True
            End If
        Next

        Return False

    End Function

    Public Shared Function HasInstallFlag() As Boolean

        Dim args() As String = System.Environment.GetCommandLineArgs

        For Each a As String In args
            If a.StartsWith("/INSTALL") Then
                Return True
            End If
        Next

        Return False

    End Function

#End Region

End Class
