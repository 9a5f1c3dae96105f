' Keeps one shared in-memory password list and the credentials for the open database. It loads,
' creates and saves that list as an encrypted file, and syncs it with a remote service on a
' background thread. Edits go through the item methods under _itemsLock. SaveDatabase writes the
' list and, for encrypted databases, restarts the sync thread. That thread downloads the remote
' copy, merges it by modification date, purges expired trash, saves without restarting itself and
' uploads the file. Databases whose sync failed are recorded in the MustSyncFirst setting, which
' LoadDatabase reads to choose between the remote and the local copy.
Imports System.IO
Imports System.Threading

Public NotInheritable Class DatabaseManager

#Region "Properties"

    ''' <summary>
    ''' The only live item list. GetItems hands out this same object, so edits made through it by
    ''' any caller change the shared list, and SetItems replaces it wholesale without taking
    ''' _itemsLock.
    ''' </summary>
    Private Shared _passwordItems As PasswordItems
    Private Shared _databaseName As String = String.Empty
    ''' <summary>
    ''' When True, the database lives at the sync file path rather than the named data file, saves
    ''' restart the sync thread, and DeleteItem keeps deleted items in the trash instead of removing
    ''' them.
    ''' </summary>
    Private Shared _encrypted As Boolean = False
    ''' <summary>
    ''' Set True by any failed sync or offline load; in this class it goes back to False only when
    ''' LoadDatabase succeeds without being offline.
    ''' </summary>
    Private Shared _syncFailed As Boolean = False
    ''' <summary>
    ''' Credentials handed to every EncryptionSession this class opens after a load; they start from
    ''' AppConstants and are replaced by a successful LoadDatabase and by Configure.
    ''' </summary>
    Private Shared _password As String = String.Empty
    Private Shared _largeSalt As String = AppConstants.LargeSalt
    Private Shared _salt As String = AppConstants.Salt
    Private Shared _iterations As Integer = AppConstants.Iterations
    ''' <summary>
    ''' Held wherever the item list is changed or walked, by the UI thread and the sync thread
    ''' alike, and around the write of the database file.
    ''' </summary>
    Private Shared _itemsLock As New Object

#End Region

#Region "Sync Properties"

    ''' <summary>
    ''' Starts out never started, so the first RestartSyncThread sees IsAlive as False; each restart
    ''' replaces it with a fresh thread, since a thread object cannot be started twice.
    ''' </summary>
    Private Shared _syncThread As New Thread(AddressOf DoOnlineFileSync)
    ''' <summary>
    ''' Set by Configure for encrypted databases and cleared by the next sync, which then treats a
    ''' missing or unreadable remote copy as expected and uploads instead of failing.
    ''' </summary>
    Private Shared _isNewDatabase As Boolean = False

#End Region

#Region "Events"

    Public Delegate Sub ProgressHandler(ByVal value As Integer)
    Public Delegate Sub StatusHandler(ByVal message As String)

    ''' <summary>
    ''' Raised only from the sync thread; handlers run synchronously on that thread, so UI handlers
    ''' must marshal to their own thread.
    ''' </summary>
    Public Shared Event StatusChanged As StatusHandler
    ''' <summary>
    ''' Raised on the sync thread by MergeItems and on the caller's thread by RaiseProgress.
    ''' </summary>
    Public Shared Event ProgressChanged As ProgressHandler

#End Region

#Region "Accessors"

    Public Shared Function GetItems() As PasswordItems
        Return _passwordItems
    End Function

    Public Shared Sub SetItems(ByVal value As PasswordItems)
        _passwordItems = value
    End Sub

    Public Shared Function GetCurrentFile() As String
        Return _databaseName
    End Function

    Public Shared Sub SetCurrentFile(ByVal value As String)
        _databaseName = value
    End Sub

    Public Shared Function IsEncrypted() As Boolean
        Return _encrypted
    End Function

    Public Shared Sub SetEncrypted(ByVal value As Boolean)
        _encrypted = value
    End Sub

    Public Shared Function IsSyncFailed() As Boolean
        Return _syncFailed
    End Function

    Public Shared Sub SetSyncFailed(ByVal value As Boolean)
        _syncFailed = value
    End Sub

    Private Shared Function IsNewDatabase() As Boolean
        Return _isNewDatabase
    End Function

    Private Shared Sub SetNewDatabase(ByVal value As Boolean)
        _isNewDatabase = value
    End Sub

#End Region

#Region "Passwords"

#Region "Save"

    Public Shared Sub SaveDatabase(ByVal skipSyncCheck As Boolean)
        AppState._status.Log(StringResolver.ResolveString(-1111891217), StringResolver.ResolveString(-1111891303), StringResolver.ResolveString(-1111891321) & IsEncrypted().ToString)

        ' Encrypted databases are read and written at the sync file path, others at the named data
        ' file; BackupDatabase, CreateDatabase and LoadDatabase make the same choice.
        Dim fName As String = PathHelper.GetNamedDataFile(GetCurrentFile())
        If IsEncrypted() Then
            fName = PathHelper.GetSyncFilePath(GetCurrentFile())
        End If

        ' A new session per save uses whatever credentials Configure or LoadDatabase set last.
        Dim db As New EncryptionSession(_password, _largeSalt, _salt, _iterations)
        ' Holding the lock keeps the sync thread's merge and purge, and other edits, from changing
        ' the list while it is serialized.
        SyncLock _itemsLock
            db.SerializeAndEncrypt(Of PasswordItems)(GetItems(), fName)
        End SyncLock

        ' The sync thread calls this with skipSyncCheck True after merging; otherwise
        ' RestartSyncThread would run on that very thread, find it alive and abort it mid-sync.
        If IsEncrypted() And Not skipSyncCheck Then
            'do a sync
            RestartSyncThread()
        End If

        AppState._status.Log(StringResolver.ResolveString(-1111891274), StringResolver.ResolveString(-1111891303), String.Empty)

    End Sub

    ''' <summary>
    ''' Keeps at most one sync running. A running sync is aborted before a new one starts, so the
    ''' upload reflects the latest save. The abort happens under the item lock, so never while the
    ''' sync is writing the database file.
    ''' </summary>
    Public Shared Sub RestartSyncThread()

        AppState._status.Log(StringResolver.ResolveString(-1111891295), StringResolver.ResolveString(-1111891303), String.Empty)

        'stop this thread if alive
        SyncLock _itemsLock
            If _syncThread.IsAlive Then
                _syncThread.Abort()
                AppState._status.Log(StringResolver.ResolveString(-1111891381), StringResolver.ResolveString(-1111891303), String.Empty)
            End If
        End SyncLock

        'start thread
        _syncThread = New Thread(AddressOf DoOnlineFileSync)
        ' Apartment state can only be set before Start; the Try form returns False rather than
        ' throwing if it cannot be applied.
        _syncThread.TrySetApartmentState(ApartmentState.STA)
        _syncThread.Start()

    End Sub

    Public Shared Sub RaiseProgress(ByVal value As Integer)
        RaiseEvent ProgressChanged(value)
    End Sub

#End Region

#Region "Sync"

    Private Shared Sub DoOnlineFileSync()

        Dim changes As Integer
        Dim dbItems As PasswordItems
        Dim fileContents, fileName, postData, result As String

        RaiseEvent StatusChanged(StringResolver.ResolveString(-1111891355))

        changes = 0

        ' Only encrypted databases sync; the other two branches only report why nothing was done.
        If IsEncrypted() Then

            ' DownloadItems decrypts with the current credentials and yields Nothing for any
            ' failed request or decryption.
            dbItems = DownloadItems(GetCurrentFile())

            If dbItems IsNot Nothing Then
                ' Remote items are folded into the local list before purging and uploading, so the
                ' upload carries both sides' changes.
                changes += MergeItems(dbItems)
            Else

                ' A failed download for an existing database skips the upload entirely, leaving
                ' the remote copy untouched, and flags the name so the next LoadDatabase keeps the
                ' local file and starts a sync again.
                If Not IsNewDatabase() Then
                    RaiseEvent StatusChanged(StringResolver.ResolveString(-1111891404))

                    MarkMustSyncFirst(GetCurrentFile())
                    SetSyncFailed(True)
                    AppState._status.Log(StringResolver.ResolveString(-1111891000), StringResolver.ResolveString(-1111891303), StringResolver.ResolveString(-1111890956))
                    Exit Sub
                End If

                ' The new-database allowance covers one sync only.
                SetNewDatabase(False)
                AppState._status.Log(StringResolver.ResolveString(-1111891046), StringResolver.ResolveString(-1111891303), StringResolver.ResolveString(-1111891068))

            End If

            'remove expired items from the trash
            changes += PurgeDeletedItems()

            'save the changes
            If changes > 0 Then
                ' Saves only when merge or purge changed something; passing True keeps this save
                ' from restarting the thread it is running on.
                SaveDatabase(True)
            End If

            'Do an Upload of the local db
            fileName = PathHelper.GetSyncFilePath(GetCurrentFile())
            ' The upload sends the encrypted file text as SaveDatabase wrote it, not the in-memory
            ' list.
            fileContents = File.ReadAllText(fileName)

            ' The request body joins the sync key, the database name, the file text and the
            ' current formatted date with fixed field markers, in the same layout CreateDatabase
            ' uses.
            postData = StringResolver.ResolveString(-1111924409) & My.Settings.OnlineSyncKey & StringResolver.ResolveString(-1111923853) & GetCurrentFile() & StringResolver.ResolveString(-1111924377) & fileContents & StringResolver.ResolveString(-1111924455) & DialogHelper.FormatDate(Now)
            result = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), postData, StringResolver.ResolveString(-1111924469))

            ' The reply is compared with the same string every public method here returns on
            ' success.
            If result = StringResolver.ResolveString(-1111924432) Then
                AppState._isLoggedIn = True
                ' A good upload removes every MustSyncFirst entry for this name, so LoadDatabase
                ' will again let the remote copy overwrite the local file.
                ClearMustSync(GetCurrentFile())
                RaiseEvent StatusChanged(StringResolver.ResolveString(-1111891037) & Now.ToString)
                AppState._status.Log(StringResolver.ResolveString(-1111891073), StringResolver.ResolveString(-1111891303), String.Empty)
            Else
                RaiseEvent StatusChanged(StringResolver.ResolveString(-1111926394) & result)
                ' A rejected upload keeps local changes pending by flagging the name, as the
                ' failed download above does.
                MarkMustSyncFirst(GetCurrentFile())
                SetSyncFailed(True)
                AppState._status.Log(StringResolver.ResolveString(-1111891000), StringResolver.ResolveString(-1111891303), result)
            End If

        ElseIf GetCurrentFile() <> String.Empty Then
            AppState._status.Log(StringResolver.ResolveString(-1111891000), StringResolver.ResolveString(-1111891303), StringResolver.ResolveString(-1111891095))
            RaiseEvent StatusChanged(StringResolver.ResolveString(-1111891176))
        Else
            AppState._status.Log(StringResolver.ResolveString(-1111891295), StringResolver.ResolveString(-1111891303), StringResolver.ResolveString(-1111891751))
            RaiseEvent StatusChanged(StringResolver.ResolveString(-1111891765))
        End If

    End Sub

    ''' <summary>
    ''' Fetches the remote copy of a database and decrypts it with the current credentials; it
    ''' returns Nothing, after logging, when the reply lacks the success prefix or decryption yields
    ''' Nothing.
    ''' </summary>
    Private Shared Function DownloadItems(ByVal dbName As String) As PasswordItems

        Dim postData As String = StringResolver.ResolveString(-1111891816) & My.Settings.OnlineSyncKey & StringResolver.ResolveString(-1111923853) & dbName
        Dim response As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), postData, StringResolver.ResolveString(-1111924516))

        If response.StartsWith(StringResolver.ResolveString(-1111924530)) Then
            ' Mid is 1-based, so starting at position 4 keeps everything after the first three
            ' characters of the reply.
            Dim data As String = Mid(response, 4)
            ' Turns spaces back into plus signs, which form-style encoding of the reply can turn
            ' into spaces, before the text is decrypted.
            data = data.Replace(" "c, "+"c)

            Dim db As New EncryptionSession(_password, _largeSalt, _salt, _iterations)
            Dim dbItems As PasswordItems = db.DecryptString(Of PasswordItems)(data)

            If dbItems IsNot Nothing Then
                Return dbItems
            End If

            AppState._status.Log(StringResolver.ResolveString(-1111891781), StringResolver.ResolveString(-1111891303), StringResolver.ResolveString(-1111891882))
        Else
            AppState._status.Log(StringResolver.ResolveString(-1111891781), StringResolver.ResolveString(-1111891303), response)
        End If

        Return Nothing

    End Function

    ''' <summary>
    ''' Last-writer-wins merge keyed on InternalId; the result counts each local item it overwrote
    ''' or added.
    ''' </summary>
    Private Shared Function MergeItems(ByVal newItems As PasswordItems) As Integer

        Dim changes As Integer = 0

        SyncLock _itemsLock
            For Each remoteItem As PasswordItem In newItems.Items
                Dim index As Integer = FindItemIndex(remoteItem.InternalId)

                If index >= 0 Then
                    Dim localItem As PasswordItem = GetItems().Items(index)

                    ' Only a strictly newer remote copy wins, and equal stamps keep the local
                    ' fields. Example: local changed at 10:00 and remote at 10:05, so the remote
                    ' values, including its DeletedItem flag and stamp, replace the local ones and
                    ' changes becomes 1.
                    If localItem.DateModified < remoteItem.DateModified Then
                        GetItems().Items(index).SiteName(remoteItem.SiteName)
                        GetItems().Items(index).UserName(remoteItem.UserName)
                        GetItems().Items(index).Password(remoteItem.Password)
                        GetItems().Items(index).Email(remoteItem.Email)
                        GetItems().Items(index).Description(remoteItem.Description)
                        GetItems().Items(index).DateModified(remoteItem.DateModified)
                        GetItems().Items(index).DeletedItem = remoteItem.DeletedItem
                        GetItems().Items(index).Notes = remoteItem.Notes
                        changes += 1
                    End If
                Else
                    ' Remote items unknown locally are appended as the same object; local items
                    ' missing from the remote copy are left alone, so merging never deletes.
                    GetItems().Items.Add(remoteItem)
                    changes += 1
                End If
            Next
        End SyncLock

        If changes > 0 Then
            ' The argument is the number of changed items, not a percentage.
            RaiseEvent ProgressChanged(changes)
        End If

        Return changes

    End Function

    ''' <summary>
    ''' Removes trashed items whose DateModified is more than seven days old and returns how many
    ''' went. Example: an item deleted at 09:00 on the 1st expires at 09:00 on the 8th and is
    ''' removed by the first purge after that.
    ''' </summary>
    Public Shared Function PurgeDeletedItems() As Integer

        Dim count As Integer = 0

        SyncLock _itemsLock
            Do
                For Each item As PasswordItem In GetItems().Items
                    If item.DeletedItem Then
                        Dim expiry As Date = item.DateModified.AddDays(7)
                        If Now > expiry Then
                            GetItems().Items.Remove(item)
                            count += 1
                            ' Removing during For Each would break the enumerator, so after each
                            ' removal Continue Do starts a fresh pass; Exit Do is reached only
                            ' after a full pass removes nothing.
                            Continue Do
                        End If
                    End If
                Next

                Exit Do
            Loop
        End SyncLock

        Return count

    End Function

#End Region

#End Region

#Region "Databases"

    ''' <summary>
    ''' Copies the current file, encrypted or not, into the data folder under the database name plus
    ''' a formatted timestamp. File.Copy without an overwrite flag throws if a backup with that name
    ''' already exists, for example two backups within the same formatted time.
    ''' </summary>
    Public Shared Sub BackupDatabase()

        Dim backupName, backupFile As String

        Dim sfile As String = If(IsEncrypted(), PathHelper.GetSyncFilePath(GetCurrentFile()), PathHelper.GetNamedDataFile(GetCurrentFile()))

        backupName = GetCurrentFile() & StringResolver.ResolveString(-1111891846) & DialogHelper.FormatDate(Now, StringResolver.ResolveString(-1111924654))

        backupFile = PathHelper.GetNamedDataFile(backupName)

        File.Copy(sfile, backupFile)

    End Sub

    ''' <summary>
    ''' Sets new credentials and immediately rewrites the current list with them; it returns the
    ''' success string or the exception message.
    ''' </summary>
    Public Shared Function Configure(ByVal password As String, ByVal largeSalt As String, ByVal salt As String, ByVal iterations As Integer) As String

        Try
            _password = password
            _largeSalt = largeSalt
            _salt = salt
            _iterations = iterations

            If IsEncrypted() Then
                ' Lets the sync that SaveDatabase starts next go on to upload even if
                ' DownloadItems, now using the new credentials, returns Nothing.
                SetNewDatabase(True)
            End If

            SaveDatabase(False)

            Return StringResolver.ResolveString(-1111924432)
        Catch exx As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111891865), StringResolver.ResolveString(-1111891303), exx.Message)
            Return exx.Message
        End Try

    End Function

    ''' <summary>
    ''' Writes an empty list encrypted with the given credentials and, for encrypted databases,
    ''' uploads it. It does not change the loaded database, so a caller must call LoadDatabase to
    ''' open it.
    ''' </summary>
    Public Shared Function CreateDatabase(ByVal dbName As String, ByVal password As String, ByVal largeSalt As String, ByVal salt As String, ByVal iterations As Integer, ByVal encrypted As Boolean) As String

        Dim db As EncryptionSession
        Dim dbItems As PasswordItems
        Dim fn, postData, result As String

        Try
            dbItems = New PasswordItems

            'What filename should we be creating?
            fn = PathHelper.GetNamedDataFile(dbName)
            If encrypted Then
                fn = PathHelper.GetSyncFilePath(dbName)
            End If

            db = New EncryptionSession(password, largeSalt, salt, iterations)
            db.SerializeAndEncrypt(Of PasswordItems)(dbItems, fn)

            If encrypted Then
                postData = StringResolver.ResolveString(-1111924409) & My.Settings.OnlineSyncKey & StringResolver.ResolveString(-1111923853) & dbName & StringResolver.ResolveString(-1111924377) & File.ReadAllText(fn) & StringResolver.ResolveString(-1111924455) & DialogHelper.FormatDate(Now)
                result = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), postData, StringResolver.ResolveString(-1111924469))

                ' A rejected upload deletes the new local file, so no local database is left
                ' without its remote copy; the service's reply is returned whether or not it
                ' succeeded.
                If result <> StringResolver.ResolveString(-1111924432) Then
                    AppState._status.Log(StringResolver.ResolveString(-1111891523), StringResolver.ResolveString(-1111891303), result)
                    File.Delete(fn)
                End If

                Return result
            End If

            Return StringResolver.ResolveString(-1111924432)
        Catch exx As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111891624), StringResolver.ResolveString(-1111891303), exx.Message)
            Return exx.Message
        End Try

    End Function

    ''' <summary>
    ''' Returns the success string or an exception message. offline is set True when the remote
    ''' fetch fails; it is never reset here, so a True passed in is also treated as offline.
    ''' </summary>
    Public Shared Function LoadDatabase(ByVal dbName As String, ByVal password As String, ByVal largeSalt As String, ByVal salt As String, ByVal iterations As Integer, ByVal encrypted As Boolean, ByRef offline As Boolean) As String

        Try
            'What filename should we be loading?
            Dim fn As String = PathHelper.GetNamedDataFile(dbName)

            If encrypted Then
                fn = PathHelper.GetSyncFilePath(dbName)

                Dim postData As String = StringResolver.ResolveString(-1111891816) & My.Settings.OnlineSyncKey & StringResolver.ResolveString(-1111923853) & dbName
                Dim response As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), postData, StringResolver.ResolveString(-1111924516))

                If response.StartsWith(StringResolver.ResolveString(-1111924530)) Then
                    Dim data As String = Mid(response, 4)
                    data = data.Replace(" "c, "+"c)

                    ' A name flagged in MustSyncFirst has local changes not yet uploaded, so the
                    ' local file is kept instead of being overwritten by the remote text.
                    If Not GetSyncIsNecessary(dbName) Then
                        File.WriteAllText(fn, data)
                    End If
                Else
                    ' A failed fetch falls back to any local file already at the sync path.
                    offline = True
                End If
            End If

            If File.Exists(fn) Then
                Dim db As New EncryptionSession(password, largeSalt, salt, iterations)
                ' Shared state changes only after decryption succeeds, so a wrong password or
                ' unreadable file leaves the previously loaded database in place.
                Dim dbItems As PasswordItems = db.DeserializeAndDecrypt(Of PasswordItems)(fn)

                If dbItems IsNot Nothing Then
                    SetItems(dbItems)

                    _password = password
                    _largeSalt = largeSalt
                    _salt = salt
                    _iterations = iterations

                    SetCurrentFile(dbName)
                    SetEncrypted(encrypted)
                    SetSyncFailed(offline)

                    ' Offline loads flag the name for a later sync; online loads with a pending
                    ' flag start a sync at once to push the kept local changes.
                    If offline Then
                        SetSyncFailed(True)
                        MarkMustSyncFirst(dbName)
                    ElseIf GetSyncIsNecessary(dbName) Then
                        RestartSyncThread()
                    End If

                    Return StringResolver.ResolveString(-1111924432)
                End If

                ' Reached when the file exists but decrypts to Nothing; each Throw here ends in
                ' the Catch below, and its message becomes the return value.
                Throw New Exception(StringResolver.ResolveString(-1111891588))
            End If

            ' No file and no remote copy gives a different error from the plain missing-file case
            ' below.
            If offline Then
                Throw New Exception(StringResolver.ResolveString(-1111891608))
            End If

            Throw New Exception(StringResolver.ResolveString(-1111888172))
        Catch exx As Exception
            Return exx.Message
        End Try

    End Function

    ''' <summary>
    ''' Lists the data folder, not the sync folder, keeping files whose lowercase name ends with one
    ''' fixed suffix and naming each entry with that suffix text removed.
    ''' </summary>
    Public Shared Function GetDatabaseList() As DatabaseList

        Dim databases As New DatabaseList

        'Get a list of files and their date modified
        Dim di As New DirectoryInfo(PathHelper.GetDataFolder)
        For Each dbFile As FileInfo In di.GetFiles
            If dbFile.Name.ToLower.EndsWith(StringResolver.ResolveString(-1111888255)) Then

                'Create new Database Item
                Dim dbItem As New DatabaseItem
                dbItem.SetCreatedDate(dbFile.CreationTime)
                dbItem.SetModifiedDate(dbFile.LastWriteTime)
                dbItem.SetName(dbFile.Name.Replace(StringResolver.ResolveString(-1111888255), String.Empty))
                databases.GetItems().Add(dbItem)
            End If
        Next

        Return databases

    End Function

    ''' <summary>
    ''' Asks the service for the databases under the sync key. On success the text after the first
    ''' three characters is parsed as JSON into the list and status is left untouched; on failure
    ''' status gets the raw reply and Nothing is returned.
    ''' </summary>
    Public Shared Function FetchRemoteDatabases(ByRef status As String) As List(Of DatabaseListItem)

        Dim postData As String = StringResolver.ResolveString(-1111888204) & My.Settings.OnlineSyncKey
        Dim res As String = CryptoService.PostRequest(StringResolver.ResolveString(-1111923968), postData, StringResolver.ResolveString(-1111924516))
        If res.StartsWith(StringResolver.ResolveString(-1111924530)) Then
            Dim json As String = Mid(res, 4)
            'return a list
            Return JsonHelper.Deserialize(Of List(Of DatabaseListItem))(json)

        Else
            status = res
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Same filter as GetDatabaseList but over the sync folder. Nothing means the folder is
    ''' missing, while an empty list means it exists with no matching files; status is not set here.
    ''' </summary>
    Public Shared Function ListLocalDatabases(ByRef status As String) As List(Of DatabaseListItem)

        Dim dbDir As String = PathHelper.GetSyncFolder()

        If Directory.Exists(dbDir) Then

            Dim di As New DirectoryInfo(dbDir)

            Dim results As New List(Of DatabaseListItem)

            For Each fd As FileInfo In di.GetFiles
                If fd.Name.ToLower.EndsWith(StringResolver.ResolveString(-1111888255)) Then

                    Dim dli As New DatabaseListItem
                    dli.SetCreatedDate(fd.CreationTime)
                    dli.SetModificationDate(fd.LastWriteTime)

                    dli.SetName(fd.Name.Replace(StringResolver.ResolveString(-1111888255), String.Empty))

                    results.Add(dli)

                End If

            Next

            Return results

        Else
            'no local store available
            Return Nothing
        End If

    End Function

#End Region

#Region "Password Actions"

    ''' <summary>
    ''' Builds a fresh item with a new InternalId and equal added and modified stamps. skipSync True
    ''' skips the save altogether, letting a caller add many items and save once.
    ''' </summary>
    Public Shared Function AddNewItem(ByVal itemService As String, ByVal itemUsername As String, ByVal itemPassword As String, ByVal itemEmail As String, ByVal itemDescription As String, ByVal myNotes As String, ByVal skipSync As Boolean) As String

        Try

            Dim newItem As New PasswordItem

            'unique ID
            newItem.InternalId(GenerateUniqueId())

            newItem.UserName(itemUsername)
            newItem.Password(itemPassword)
            newItem.Email(itemEmail)
            newItem.SiteName(itemService)
            newItem.Description(itemDescription)
            newItem.Notes = myNotes

            'Timestamp
            newItem.DateAdded(Now)
            newItem.DateModified(newItem.DateAdded)

            SyncLock _itemsLock
                ' Locked because the sync thread may be merging or purging the same list.
                GetItems().Items.Add(newItem)
            End SyncLock

            If Not skipSync Then
                SaveDatabase(False)
            End If

            Return StringResolver.ResolveString(-1111924432)
        Catch exx As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111891965), StringResolver.ResolveString(-1111891303), exx.Message)
            Return exx.Message
        End Try

    End Function

    ''' <summary>
    ''' Overwrites the InternalId of the object passed in, so the caller's own item is changed while
    ''' keeping its other fields and dates.
    ''' </summary>
    Public Shared Function AddExistingItem(ByVal newItem As PasswordItem, ByVal skipSync As Boolean) As String

        Try
            'unique ID
            newItem.InternalId(GenerateUniqueId())

            SyncLock _itemsLock
                GetItems().Items.Add(newItem)
            End SyncLock

            If Not skipSync Then
                SaveDatabase(False)
            End If

            Return StringResolver.ResolveString(-1111924432)
        Catch exx As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111891965), StringResolver.ResolveString(-1111891303), exx.Message)
            Return exx.Message
        End Try
    End Function

    ''' <summary>
    ''' An unknown id throws, so the not-found message is returned. The new DateModified makes this
    ''' edit win the next merge against older remote copies.
    ''' </summary>
    Public Shared Function UpdateItem(ByVal pid As String, ByVal itemService As String, ByVal itemUsername As String, ByVal itemPassword As String, ByVal itemEmail As String, ByVal itemDescription As String, ByVal myNotes As String) As String

        Try
            SyncLock _itemsLock
                'Get the index from the pid
                Dim i As Integer = FindItemIndex(pid)

                If i < 0 Then
                    Throw New Exception(StringResolver.ResolveString(-1111891927))
                End If

                GetItems().Items(i).SiteName(itemService)
                GetItems().Items(i).UserName(itemUsername)
                GetItems().Items(i).Password(itemPassword)
                GetItems().Items(i).Email(itemEmail)
                GetItems().Items(i).Description(itemDescription)
                GetItems().Items(i).Notes = myNotes

                'Timestamp
                GetItems().Items(i).DateModified(Now)
            End SyncLock

            ' Called outside the lock, since SaveDatabase takes _itemsLock itself.
            SaveDatabase(False)

            Return StringResolver.ResolveString(-1111924432)
        Catch exx As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111891503), StringResolver.ResolveString(-1111891303), exx.Message)
            Return exx.Message
        End Try

    End Function

#End Region

#Region "Password Items"

    ''' <summary>
    ''' Does not save; the caller must call SaveDatabase for the change to reach the file or the
    ''' sync.
    ''' </summary>
    Public Shared Function DeleteItem(ByVal pID As String) As String

        Try
            SyncLock _itemsLock
                Dim index As Integer = FindItemIndex(pID)

                'check id is valid, otherwise there was an error
                If index < 0 Then
                    Throw New Exception(StringResolver.ResolveString(-1111891927))
                End If

                'Move item to trash
                If IsEncrypted() Then
                    ' Encrypted databases keep a trashed copy stamped Now, so the deletion wins
                    ' merges on other copies and PurgeDeletedItems counts its seven days from
                    ' here; other databases remove the item outright.
                    GetItems().Items(index).DeletedItem = True
                    GetItems().Items(index).DateModified(Now)
                Else
                    GetItems().Items.RemoveAt(index)
                End If
            End SyncLock

            Return StringResolver.ResolveString(-1111924432)
        Catch exx As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111891463), StringResolver.ResolveString(-1111891303), exx.Message)
            Return exx.Message
        End Try

    End Function

    ''' <summary>
    ''' Stamping Now lets the restore beat a still-deleted remote copy at the next merge; like
    ''' DeleteItem, it does not save.
    ''' </summary>
    Public Shared Function RestoreItem(ByVal pID As String) As String

        Try
            SyncLock _itemsLock
                Dim index As Integer = FindItemIndex(pID)

                'check id is valid, otherwise there was an error
                If index < 0 Then
                    Throw New Exception(StringResolver.ResolveString(-1111891927))
                End If

                'Move item from trash
                GetItems().Items(index).DeletedItem = False
                GetItems().Items(index).DateModified(Now)
            End SyncLock

            Return StringResolver.ResolveString(-1111924432)
        Catch exx As Exception
            AppState._status.Log(StringResolver.ResolveString(-1111891553), StringResolver.ResolveString(-1111891303), exx.Message)
            Return exx.Message
        End Try

    End Function

    ''' <summary>
    ''' Returns String.Empty for an unknown id, which callers cannot tell apart from an empty stored
    ''' password.
    ''' </summary>
    Public Shared Function GetItemPassword(ByVal pID As String) As String
        Dim index As Integer = FindItemIndex(pID)

        If index >= 0 Then
            Return GetItems().Items(index).Password
        End If

        Return String.Empty
    End Function

    ''' <summary>
    ''' Linear scan returning the first index whose InternalId equals pID exactly, or -1. It takes
    ''' no lock; MergeItems, UpdateItem, DeleteItem and RestoreItem call it while holding
    ''' _itemsLock.
    ''' </summary>
    Public Shared Function FindItemIndex(ByVal pID As String) As Integer

        If GetItems().Items.Count > 0 Then
            For i As Integer = 0 To GetItems().Items.Count - 1
                If GetItems().Items(i).InternalId = pID Then
                    Return i
                End If
            Next
        End If

        Return -1
    End Function

#End Region

#Region "Misc Functions"

    ''' <summary>
    ''' Draws six characters from GeneratePassword without symbols and uppercases them, repeating
    ''' until no item in the list has that id.
    ''' </summary>
    Public Shared Function GenerateUniqueId() As String

        Dim newID As String

        'Generate unique ID
        Do
            newID = PasswordGenerator.GeneratePassword(6, False).ToUpper
            'Check that the ID has not been taken yet
            SyncLock _itemsLock
                For Each item As PasswordItem In GetItems().Items
                    If item.InternalId = newID Then
                        AppState._status.Log(StringResolver.ResolveString(-1111888300), StringResolver.ResolveString(-1111891303), String.Empty)
                        ' Continue Do leaves the SyncLock block, releasing the lock, and draws a
                        ' new candidate.
                        Continue Do
                    End If
                Next
            End SyncLock

            Exit Do
        Loop

        'The New Item ID is unique
        Return newID
    End Function

    ''' <summary>
    ''' Appends the lowercased name and a separator without checking for an existing entry, so
    ''' repeated failures add repeat entries. The setting is saved at once so the flag survives a
    ''' restart.
    ''' </summary>
    Private Shared Sub MarkMustSyncFirst(ByVal dbName As String)
        dbName = dbName.ToLower
        My.Settings.MustSyncFirst = My.Settings.MustSyncFirst & dbName & StringResolver.ResolveString(-1111888272)
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Removes every entry equal to the name, including repeats left by MarkMustSyncFirst, and no
    ''' other entry that merely ends with it.
    ''' </summary>
    Private Shared Sub ClearMustSync(ByVal dbName As String)
        dbName = dbName.ToLower
        ' Splits on the separator dropping empty pieces, filters out the name, and re-appends the
        ' separator after each kept entry. Example: entries a, b, a with name a leave just b
        ' followed by the separator.
        My.Settings.MustSyncFirst = String.Concat(My.Settings.MustSyncFirst.Split({StringResolver.ResolveString(-1111888272)}, StringSplitOptions.RemoveEmptyEntries).Where(Function(entry) entry <> dbName).Select(Function(entry) entry & StringResolver.ResolveString(-1111888272)))
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Case-insensitive test for a whole entry of the flag list.
    ''' </summary>
    Private Shared Function GetSyncIsNecessary(ByVal dbName As String) As Boolean
        Dim entries As String() = My.Settings.MustSyncFirst.ToLower.Split({StringResolver.ResolveString(-1111888272)}, StringSplitOptions.None)
        dbName = dbName.ToLower
        Return entries.Contains(dbName)
    End Function

#End Region

End Class
