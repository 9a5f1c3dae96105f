''' <summary>
''' Provides the different paths used by the application.
''' </summary>
Public NotInheritable Class PathHelper

    ''' <summary>
    ''' Shared, so it is set once when the class initializes, and every GetUserFolder call in the
    ''' process reuses it.
    ''' </summary>
    Private Shared userFolderName As String = PasswordGenerator.GeneratePassword(5, False)

    ''' <summary>
    ''' Returns the path of the folder where the running executable is located.
    ''' </summary>
    ''' <returns>Folder of the executable</returns>
    Public Shared Function GetAppDirectory() As String
        Dim path As String = System.IO.Path.GetDirectoryName(Application.ExecutablePath)

        ' Adding a trailing backslash lets callers append file names directly, so "C:\App" becomes
        ' "C:\App\", while a root such as "C:\" is left unchanged.
        If Not path.EndsWith("\") Then
            path += "\"
        End If

        Return path
    End Function

    ''' <summary>
    ''' Returns path to the Roaming.
    ''' Example: C:\Users\USERNAME\AppData\Roaming\
    ''' </summary>
    ''' <returns>Path to the Roaming</returns>
    Public Shared Function GetAppDataPath() As String
        Dim path As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData)

        If Not path.EndsWith("\") Then
            path += "\"
        End If

        Return path
    End Function

    Public Shared Function GetDriveRoot() As String
        Dim drive As String = Environment.GetEnvironmentVariable(StringResolver.ResolveString(-1111888288))
        ' Keeps the first three characters, so "C:\Windows" gives "C:\". An unset variable throws
        ' a NullReferenceException, and a value shorter than three characters throws an
        ' ArgumentOutOfRangeException.
        Return drive.Substring(0, 3)
    End Function

    Public Shared Function GetProgramFilesFolder()
        ' IntPtr.Size is 8 in a 64-bit process; otherwise a non-empty resolved environment
        ' variable also selects the first branch.
        If 8 = IntPtr.Size OrElse (Not String.IsNullOrEmpty(Environment.GetEnvironmentVariable(StringResolver.ResolveString(-1111888363)))) Then
            Dim pfx64 As String = Environment.GetEnvironmentVariable(StringResolver.ResolveString(-1111888330))
            If Not pfx64.EndsWith("\") Then pfx64 = pfx64 & "\"
            Return pfx64
        Else
            Dim pf32 As String = Environment.GetEnvironmentVariable(StringResolver.ResolveString(-1111887906))
            If Not pf32.EndsWith("\") Then pf32 = pf32 & "\"
            Return pf32
        End If
    End Function

    Public Shared Function GetDataFolder() As String
        Dim path As String = GetAppDataPath() & StringResolver.ResolveString(-1111887923)
        If Not path.EndsWith("\") Then
            path += "\"
        End If
        ' The folder is created on demand, so every method built on GetDataFolder creates it as a
        ' side effect.
        If Not System.IO.Directory.Exists(path) Then
            System.IO.Directory.CreateDirectory(path)
        End If
        Return path
    End Function

    Public Shared Function GetDataFilePath() As String
        Return GetDataFolder() + StringResolver.ResolveString(-1111887874)
    End Function

    ''' <summary>
    ''' Returns the path of a file in the data folder.
    ''' </summary>
    ''' <param name="filename">Name of the file.</param>
    ''' <returns>The path to the file</returns>
    Public Shared Function GetNamedDataFile(ByVal filename As String) As String
        ' The file name gets the same resolved suffix that GetSyncFilePath appends.
        Dim path As String = GetDataFolder() & filename & StringResolver.ResolveString(-1111888255)
        Return path
    End Function

    Public Shared Function GetCacheFolder() As String
        Dim path As String = GetDataFolder() + StringResolver.ResolveString(-1111887889)
        If Not System.IO.Directory.Exists(path) Then
            System.IO.Directory.CreateDirectory(path)
        End If
        Return path
    End Function

    Public Shared Function GetSyncFolder() As String
        ' The sync folder is nested under the cache subpath and named by formatting OnlineSyncKey,
        ' so changing that setting switches to a different folder. CreateDirectory also builds any
        ' missing parent folders.
        Dim path As String = GetDataFolder() + StringResolver.ResolveString(-1111887889) & TextFormat.Format(StringResolver.ResolveString(-1111942734), My.Settings.OnlineSyncKey) & "\"
        If Not System.IO.Directory.Exists(path) Then
            System.IO.Directory.CreateDirectory(path)
        End If
        Return path
    End Function

    Public Shared Function GetSyncFilePath(ByVal filename As String) As String
        Dim path As String = GetSyncFolder() & filename & StringResolver.ResolveString(-1111888255)
        Return path
    End Function

    Public Shared Function GetUserFolder() As String
        ' Lies directly under AppData rather than inside the data folder, and includes the
        ' per-process userFolderName.
        Dim path As String = GetAppDataPath() & StringResolver.ResolveString(-1111887973) & userFolderName & "\"
        If Not System.IO.Directory.Exists(path) Then
            System.IO.Directory.CreateDirectory(path)
        End If
        Return path
    End Function

End Class
