Imports System.IO
Imports Xunit
Imports Settings = TalnoDor.My.MySettings

''' <summary>
''' The local password databases: DatabaseManager with EncryptionSession on the temporary data
''' folder, and the forms that drive it. A small iteration count keeps the key derivation fast.
''' </summary>
Public Class DatabaseTests

    ''' <summary>
    ''' Iteration count passed to every create and load here. It is kept small so each key
    ''' derivation finishes quickly. Tests that must show the count is part of the key use Rounds +
    ''' 1, Rounds + 5 or a count typed into the advanced dialog.
    ''' </summary>
    Private Const Rounds As Integer = 10
    ''' <summary>
    ''' Resolved once per class and compared with the whole result string of create, load, add,
    ''' update, delete, restore and configure calls. The manager reports outcomes as strings rather
    ''' than Booleans.
    ''' </summary>
    Private Shared ReadOnly Success As String = StringResolver.ResolveString(-1111924432)
    ''' <summary>
    ''' Expected from update, delete and restore when no item carries the given id. The record
    ''' form's failed-save test shows the same text in its hint.
    ''' </summary>
    Private Shared ReadOnly NotFound As String = StringResolver.ResolveString(-1111891927)

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts with the algorithm setting
    ''' at "Rijndael" and the manager's encrypted flag at False, whatever an earlier test left in
    ''' these shared settings.
    ''' </summary>
    Public Sub New()
        Settings.Default.CryptoAlgorithm = "Rijndael"
        DatabaseManager.SetEncrypted(False)
    End Sub

    ''' <summary>
    ''' Makes a new name for each call: "Db" plus the first eight lowercase hex digits of a fresh
    ''' Guid, such as "Db3f2a9c1e". Tests sharing the data folder therefore never reuse a file.
    ''' </summary>
    Private Shared Function NewName() As String
        Return "Db" & Guid.NewGuid().ToString("N").Substring(0, 8)
    End Function

    ''' <summary>
    ''' Loads with the app's default salts and, unless told otherwise, Rounds. It returns the
    ''' manager's result string so callers can compare it with Success or with an error text.
    ''' Passing another count lets a test show that the iteration count is part of the key.
    ''' </summary>
    Private Shared Function Load(ByVal name As String, ByVal password As String, Optional ByVal iterations As Integer = Rounds) As String
        Return DatabaseManager.LoadDatabase(name, password, AppConstants.LargeSalt, AppConstants.Salt, iterations, False, False)
    End Function

    ''' <summary>
    ''' Creates a database and loads it with the same keys, asserting both steps, so the caller
    ''' starts with that database current and empty. The returned name is used for later reloads.
    ''' </summary>
    Private Shared Function OpenNew(ByVal password As String) As String
        Dim name As String = NewName()
        Assert.Equal(Success, DatabaseManager.CreateDatabase(name, password, AppConstants.LargeSalt, AppConstants.Salt, Rounds, False))
        Assert.Equal(Success, Load(name, password))
        Return name
    End Function

    ''' <summary>
    ''' Answers frmAdvancedEncryptionParams with the iteration count given, everything else with OK.
    ''' </summary>
    Private Shared Sub AnswerAdvanced(ByVal iterations As String)
        ' Dialogs calls this handler for each dialog shown. Any dialog other than the
        ' advanced-parameters form is closed with OK so the surrounding flow carries on.
        Dialogs.Answer(Sub(dialog)
                           Dim advanced As frmAdvancedEncryptionParams = TryCast(dialog, frmAdvancedEncryptionParams)
                           If advanced Is Nothing Then
                               dialog.DialogResult = DialogResult.OK
                               Return
                           End If
                           ' The count is typed before OK is pressed, because the form checks the
                           ' box on OK. A non-numeric value is refused there, as
                           ' AdvancedParametersRefuseNonNumericIterations shows.
                           advanced.IterationsTextBox.Text = iterations
                           advanced.OkButton.PerformClick()
                       End Sub)
    End Sub

#Region "DatabaseManager"

    <Fact>
    Public Sub DatabaseSavedInOneSessionOpensInTheNext()
        Dim name As String = OpenNew("pw-one")
        Assert.Equal(Success, DatabaseManager.AddNewItem("https://a.example", "ann", "p1", "ann@a.example", "A", "note", False))
        Assert.Equal(Success, DatabaseManager.AddNewItem("https://b.example", "ben", "p2", String.Empty, "B", String.Empty, False))
        ' Drops the in-memory items, so the assertions below can only pass if the two adds above
        ' were written to the file and the load rebuilt them from it.
        DatabaseManager.SetItems(Nothing)

        Assert.Equal(Success, Load(name, "pw-one"))

        ' Index 0 is the first add and index 1 the second, so the reload keeps insertion order
        ' along with notes, user names and passwords.
        Dim items As List(Of PasswordItem) = DatabaseManager.GetItems().Items()
        Assert.Equal(2, items.Count)
        Assert.Equal("note", items(0).Notes)
        Assert.Equal("ben", items(1).UserName())
        Assert.Equal("p2", items(1).Password())
    End Sub

    <Fact>
    Public Sub WrongKeysAreRefusedAndTheOpenDatabaseStays()
        Dim name As String = OpenNew("right")
        Dim open As PasswordItems = DatabaseManager.GetItems()

        ' Both a wrong password and the right password with one extra iteration give the same
        ' refusal string. A name that was never created gives a different string.
        Assert.Equal(StringResolver.ResolveString(-1111891588), Load(name, "wrong"))
        Assert.Equal(StringResolver.ResolveString(-1111891588), Load(name, "right", Rounds + 1))
        Assert.Equal(StringResolver.ResolveString(-1111888172), Load(NewName(), "right"))
        ' Same checks object identity: failed loads must leave the loaded PasswordItems instance
        ' in place, neither replaced nor cleared.
        Assert.Same(open, DatabaseManager.GetItems())
    End Sub

    <Fact>
    Public Sub UpdateAndLocalDeleteAreSaved()
        Dim name As String = OpenNew("pw")
        DatabaseManager.AddNewItem("site", "user", "pass", "mail", "desc", "notes", False)
        ' InternalId is the key that UpdateItem and DeleteItem use to find the item.
        Dim id As String = DatabaseManager.GetItems().Items(0).InternalId()

        Assert.Equal(Success, DatabaseManager.UpdateItem(id, "site2", "user2", "pass2", "mail2", "desc2", "notes2"))
        ' The update is checked after a reload with no explicit save. The delete has
        ' SaveDatabase(False) called before its reload.
        Load(name, "pw")
        Assert.Equal("user2", DatabaseManager.GetItems().Items(0).UserName())

        Assert.Equal(Success, DatabaseManager.DeleteItem(id))
        DatabaseManager.SaveDatabase(False)
        Load(name, "pw")
        Assert.Empty(DatabaseManager.GetItems().Items())
    End Sub

    <Fact>
    Public Sub UnknownIdIsRefused()
        ' A fresh empty list is set up without any file, so each of the three lookups finds
        ' nothing and must return NotFound.
        DatabaseManager.SetItems(New PasswordItems)
        Assert.Equal(NotFound, DatabaseManager.UpdateItem("NOPE", "s", "u", "p", "e", "d", "n"))
        Assert.Equal(NotFound, DatabaseManager.DeleteItem("NOPE"))
        Assert.Equal(NotFound, DatabaseManager.RestoreItem("NOPE"))
    End Sub

    <Fact>
    Public Sub TrashKeepsRestoresAndPurgesAfterSevenDays()
        DatabaseManager.SetItems(New PasswordItems)
        DatabaseManager.AddNewItem("a", "u", "p", "e", "kept", "n", True)
        DatabaseManager.AddNewItem("b", "u", "p", "e", "old", "n", True)
        Dim kept As PasswordItem = DatabaseManager.GetItems().Items(0)
        ' The delete runs with the encrypted flag on. Finally turns it back off even if the
        ' assertion fails, so the constructor's state holds for other tests.
        Try
            DatabaseManager.SetEncrypted(True)
            Assert.Equal(Success, DatabaseManager.DeleteItem(kept.InternalId()))
        Finally
            DatabaseManager.SetEncrypted(False)
        End Try
        ' DeleteItem only marks the item as trashed; the same object is still in the list.
        ' RestoreItem then clears the flag on it.
        Assert.True(kept.DeletedItem)
        Assert.Equal(Success, DatabaseManager.RestoreItem(kept.InternalId()))
        Assert.False(kept.DeletedItem)

        ' Sets up the purge by hand. Both items are trashed, but only old is dated eight days
        ' back, past the seven-day limit. kept keeps the recent date from its add.
        kept.DeletedItem = True
        Dim old As PasswordItem = DatabaseManager.GetItems().Items(1)
        old.DeletedItem = True
        old.DateModified(Now.AddDays(-8))
        ' PurgeDeletedItems returns how many items it removed: 1, the old item. The list
        ' comparison then shows kept is the only item left.
        Assert.Equal(1, DatabaseManager.PurgeDeletedItems())
        Assert.Equal(New List(Of PasswordItem) From {kept}, DatabaseManager.GetItems().Items())
    End Sub

    <Fact>
    Public Sub ConfigureSavesUnderTheNewKeys()
        Dim name As String = OpenNew("old")
        DatabaseManager.AddNewItem("s", "u", "p", "e", "d", "n", False)

        ' Configure re-keys the open database with a new password, both salts and a new count, and
        ' saves it under those keys.
        Assert.Equal(Success, DatabaseManager.Configure("new", "another large salt", "another salt", Rounds + 5))

        ' The old keys no longer open the file, while the new ones do and still find its single
        ' item.
        Assert.NotEqual(Success, Load(name, "old"))
        Assert.Equal(Success, DatabaseManager.LoadDatabase(name, "new", "another large salt", "another salt", Rounds + 5, False, False))
        Assert.Single(DatabaseManager.GetItems().Items())
    End Sub

    <Fact>
    Public Sub ConfigureReportsAFailedSave()
        OpenNew("pw")
        ' PBKDF2 takes no salt under eight bytes: the save throws and its message comes back.
        Dim result As String = DatabaseManager.Configure("pw2", AppConstants.LargeSalt, "short", Rounds)
        ' Neither Success nor empty: the save's exception message comes back as the result instead
        ' of escaping.
        Assert.NotEqual(Success, result)
        Assert.NotEqual(String.Empty, result)
    End Sub

    <Fact>
    Public Sub MergeTakesNewerRemoteItemsAndAddsUnknownOnes()
        DatabaseManager.SetItems(New PasswordItems)
        DatabaseManager.AddNewItem("a", "local-a", "p", "e", "d", "n", True)
        DatabaseManager.AddNewItem("b", "local-b", "p", "e", "d", "n", True)
        Dim remote As New PasswordItems
        ' Each remote copy keeps the local id. The copy of local-a is an hour newer and renamed
        ' "newer"; the copy of local-b is an hour older and renamed "older".
        For Each local As PasswordItem In DatabaseManager.GetItems().Items()
            Dim copy As New PasswordItem
            copy.InternalId(local.InternalId())
            copy.UserName(If(local.UserName() = "local-a", "newer", "older"))
            copy.DateModified(local.DateModified().AddHours(If(local.UserName() = "local-a", 1, -1)))
            remote.Items().Add(copy)
        Next
        ' Its id is not present locally and its UserName is never set, which is why the expected
        ' list ends with Nothing.
        Dim unknown As New PasswordItem
        unknown.InternalId("ZZZZZZ")
        remote.Items().Add(unknown)

        ' MergeItems is a non-public static method, so it is reached by reflection and invoked
        ' with remote as its only argument.
        Dim merge As Reflection.MethodInfo = GetType(DatabaseManager).GetMethod("MergeItems", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static)
        ' 2 counts the newer copy taken in place of local-a plus the unknown item added. The older
        ' copy leaves local-b unchanged.
        Assert.Equal(2, CInt(merge.Invoke(Nothing, {remote})))

        Dim names As List(Of String) = DatabaseManager.GetItems().Items().Select(Function(item) item.UserName()).ToList()
        ' The replaced item stays at position 0, the untouched item stays at 1, and the unknown
        ' item is appended last.
        Assert.Equal(New String() {"newer", "local-b", Nothing}, names.ToArray())
    End Sub

    <Fact>
    Public Sub SyncPurgeBesideUserAddsLosesNothing()
        DatabaseManager.SetItems(New PasswordItems)
        ' 300 trashed items dated eight days back give the purge thread work that overlaps the 300
        ' adds made on this thread.
        For i As Integer = 1 To 300
            Dim trashed As New PasswordItem
            trashed.InternalId("T" & i.ToString("D6"))
            trashed.DeletedItem = True
            trashed.DateModified(Now.AddDays(-8))
            DatabaseManager.GetItems().Items().Add(trashed)
        Next
        ' The worker's loop reads this flag. It purges at least once, because Do...Loop While
        ' tests the flag after the body, and keeps going until the adds end.
        Dim adding As Boolean = True
        Dim failure As Exception = Nothing
        ' The main thread waits on this event until the worker is running, so the adds really
        ' happen beside the purges.
        Dim running As New Threading.ManualResetEvent(False)
        Dim sync As New Threading.Thread(Sub()
                                             Try
                                                 running.Set()
                                                 Do
                                                     DatabaseManager.PurgeDeletedItems()
                                                 Loop While adding
                                             Catch ex As Exception
                                                 ' An exception on the worker thread would not fail
                                                 ' the test by itself, so it is stored here and
                                                 ' asserted Null after Join.
                                                 failure = ex
                                             End Try
                                         End Sub)
        sync.Start()
        running.WaitOne()
        Try
            For i As Integer = 1 To 300
                Assert.Equal(Success, DatabaseManager.AddNewItem("s", "u", "p", "e", "d", "n", True))
            Next
        Finally
            ' The worker is stopped and joined even if an add assertion fails, so no thread
            ' outlives the test.
            adding = False
            sync.Join()
        End Try
        Assert.Null(failure)
        ' 300 means none of the adds was lost while the purges changed the same list, and none of
        ' the trashed entries is left.
        Assert.Equal(300, DatabaseManager.GetItems().Items().Count)
    End Sub

    <Fact>
    Public Sub BackupOfAnUnencryptedDatabaseOpensWithTheSameKeys()
        Dim name As String = OpenNew("pw")
        DatabaseManager.AddNewItem("s", "u", "p", "e", "d", "n", False)
        ' The backup is written under a new name that starts with the current one. Single fails
        ' unless exactly one such name other than the original is listed.
        DatabaseManager.BackupDatabase()
        Dim backup As String = DatabaseManager.GetDatabaseList().GetItems().Select(Function(db) db.GetName()).Single(Function(n) n.StartsWith(name) AndAlso n <> name)
        ' The copy opens with the same password, default salts and Rounds, and holds the one item.
        Assert.Equal(Success, Load(backup, "pw"))
        Assert.Single(DatabaseManager.GetItems().Items())
    End Sub

    <Fact>
    Public Sub SyncFlagsMatchWholeDatabaseNamesOnly()
        ' The three sync-flag methods are non-public statics, so they are reached by reflection.
        Dim flags As Reflection.BindingFlags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static
        Dim flag As Reflection.MethodInfo = GetType(DatabaseManager).GetMethod("MarkMustSyncFirst", flags)
        Dim clear As Reflection.MethodInfo = GetType(DatabaseManager).GetMethod("ClearMustSync", flags)
        Dim necessary As Func(Of String, Boolean) = Function(name) CBool(GetType(DatabaseManager).GetMethod("GetSyncIsNecessary", flags).Invoke(Nothing, {name}))
        ' MustSyncFirst is the shared setting these methods read and write. It is emptied before
        ' and after so other flags cannot leak into the checks.
        Settings.Default.MustSyncFirst = String.Empty
        Try
            ' Flagging OtherVault must not mark Vault, so names are matched whole, not as
            ' substrings.
            flag.Invoke(Nothing, {"OtherVault"})
            Assert.False(necessary("Vault"))
            ' Vault is flagged twice and then queried in lower case, so the lookup ignores case.
            flag.Invoke(Nothing, {"Vault"})
            flag.Invoke(Nothing, {"Vault"})
            Assert.True(necessary("vault"))

            ' A single clear turns Vault off despite the double mark, and OtherVault stays
            ' flagged.
            clear.Invoke(Nothing, {"Vault"})
            Assert.False(necessary("Vault"))
            Assert.True(necessary("OtherVault"))
        Finally
            Settings.Default.MustSyncFirst = String.Empty
        End Try
    End Sub

    <Fact>
    Public Sub FeistelAlgorithmShowsTheLicenceRefusal()
        Dim name As String = NewName()
        ' Switches to the algorithm the form refuses without a licence. Finally restores Rijndael
        ' for later tests.
        Settings.Default.CryptoAlgorithm = "AES + Feistel"
        AnswerAdvanced(CStr(Rounds))
        Try
            Using create As New frmNewDatabase
                create.Show()
                create.txtPath.Text = name
                create.txtPass.Text = "pw"
                create.txtPassConfirm.Text = "pw"
                ' Opens the advanced-parameters dialog, answered with Rounds by AnswerAdvanced,
                ' before Create is pressed.
                create.MaterialRaisedButton1.PerformClick()
                create.btnCreate.PerformClick()
                ' Create runs on another thread. The button being enabled again marks the end of
                ' the attempt, after which the hint is read.
                WaitFor(Function() create.btnCreate.Enabled)
                Assert.Equal("You must have a valid license to use NorsaLor", create.lblHint.Text)
            End Using
        Finally
            Settings.Default.CryptoAlgorithm = "Rijndael"
        End Try
        ' After the refusal no data file exists for the name.
        Assert.False(File.Exists(PathHelper.GetNamedDataFile(name)))
    End Sub

#End Region

#Region "Helpers"

    <Fact>
    Public Sub GeneratorUsesOnlyTheChosenGroupsAndOwnCharacters()
        ' With all four groups off, only the own characters are drawn, so each of the 40
        ' characters is '#' or '@'.
        Dim own As String = PasswordGenerator.GenerateCustomPassword(40, False, False, False, False, "#@")
        Assert.Equal(40, own.Length)
        Assert.All(own, Sub(c) Assert.True("#@".IndexOf(c) >= 0))

        ' The ten resolved strings are the pieces the third group may produce. Each split piece
        ' must equal one of them once its leading '-' is put back.
        Dim numbers As String() = {-1111947548, -1111888857, -1111888417, -1111888425, -1111888433, -1111888441, -1111888385, -1111888393, -1111888401, -1111943128}.Select(Function(n) StringResolver.ResolveString(n)).ToArray()
        ' With only the third group on, length 20 gives 20 pieces separated by '-', so the length
        ' counts pieces here rather than characters.
        Dim pieces As String() = PasswordGenerator.GenerateCustomPassword(20, False, False, True, False, String.Empty).Split({"-"c}, StringSplitOptions.RemoveEmptyEntries)
        Assert.Equal(20, pieces.Length)
        Assert.All(pieces, Sub(piece) Assert.Contains("-" & piece, numbers))
    End Sub

    <Fact>
    Public Sub WipeOfALockedFileFailsAndKeepsTheFile()
        Dim target As String = Path.GetTempFileName()
        File.WriteAllText(target, "secret")
        ' FileShare.None keeps an exclusive handle, so the wiper cannot open the file and must
        ' throw. The text read after the lock is released shows nothing was overwritten.
        Using lock As New FileStream(target, FileMode.Open, FileAccess.Read, FileShare.None)
            Assert.ThrowsAny(Of IOException)(Sub() FileWiper.WipeFile(target))
        End Using
        Assert.Equal("secret", File.ReadAllText(target))
        File.Delete(target)
    End Sub

    <Fact>
    Public Sub SplitCommandSeparatesProgramAndArguments()
        Dim arguments As String = String.Empty
        ' The program path comes back as the result, and the rest of the command comes back
        ' through the ByRef argument.
        Assert.Equal("/usr/bin/env", DialogHelper.SplitCommand("/usr/bin/env A=1 true", arguments))
        Assert.Equal("A=1 true", arguments)
    End Sub

    <Fact>
    Public Sub CopiedTextIsClearedAfterTheClearTime()
        ' A clear time of 1 keeps the wait short. Finally restores 15 for other tests.
        Settings.Default.ClipboardClearTime = 1
        Try
            ClipboardCleaner.SetClipboardText("temp-secret")
            Assert.Equal("temp-secret", Clipboard.GetText())
            ' Polls until the clipboard reads empty, so the test passes only after the timed clear
            ' has run.
            WaitFor(Function() Clipboard.GetText() = String.Empty)
        Finally
            Settings.Default.ClipboardClearTime = 15
        End Try
    End Sub

#End Region

#Region "Forms"

    <Fact>
    Public Sub NewDatabaseFormCreatesWithAdvancedParametersOpensAndRefusesTheName()
        Dim name As String = NewName()
        ' The advanced dialog will receive 12, so the new database opens only with 12 iterations,
        ' as the loads below check.
        AnswerAdvanced("12")
        ' The creation thread runs with the cross-thread check on (set after Load).
        Try
            Using create As New frmNewDatabase
                create.Show()
                Control.CheckForIllegalCrossThreadCalls = True
                create.txtPath.Text = name
                create.txtPass.Text = "pw-new"
                create.txtPassConfirm.Text = "pw-new"
                ' Opens the advanced-parameters dialog answered by AnswerAdvanced.
                create.MaterialRaisedButton1.PerformClick()
                create.btnCreate.PerformClick()
                ' Creation ends on its own thread, and the form reports success by setting
                ' DialogResult to OK.
                WaitFor(Function() create.DialogResult = DialogResult.OK)
            End Using
            ' The created database becomes the manager's current file.
            Assert.Equal(name, DatabaseManager.GetCurrentFile())
            Assert.Equal(Success, Load(name, "pw-new", 12))

            ' A second form with the same name and another password must be refused with the
            ' resolved hint.
            Using again As New frmNewDatabase
                again.Show()
                again.txtPath.Text = name
                again.txtPass.Text = "other"
                again.txtPassConfirm.Text = "other"
                again.btnCreate.PerformClick()
                WaitFor(Function() again.lblHint.Text = StringResolver.ResolveString(-1111933707))
            End Using
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try
        ' The first password with 12 iterations still opens the file, so the refused attempt left
        ' it untouched.
        Assert.Equal(Success, Load(name, "pw-new", 12))
    End Sub

    <Fact>
    Public Sub OpenDatabaseFormShowsAWrongPasswordThenOpens()
        Dim name As String = OpenNew("pw-open")
        ' Clears the loaded items so a successful open has to reload them.
        DatabaseManager.SetItems(Nothing)
        ' 0 is the value the welcome form's local choice saves, so the list is filled from the
        ' local databases.
        Settings.Default.DefaultStorage = 0
        ' The handler below captures attempt, so changing it between the two clicks changes the
        ' password the prompt submits.
        Dim attempt As String = "wrong"
        Dialogs.Answer(Sub(dialog)
                           Dim prompt As frmEnterPass = TryCast(dialog, frmEnterPass)
                           If prompt Is Nothing Then Return
                           ' The prompt's count is set to Rounds so its key matches the one the
                           ' database was created with.
                           prompt.iterations = Rounds
                           prompt.PasswordBox.Text = attempt
                           prompt.btnConfirm.PerformClick()
                       End Sub)
        Using open As New frmOpenDatabase
            open.Show()
            open.DatabaseListView.Items.Cast(Of ListViewItem)().First(Function(item) item.Text = name).Selected = True
            open.OpenButton.PerformClick()
            ' The failed attempt is over once the hint shows and Open is enabled again; only then
            ' is the second click made.
            WaitFor(Function() open.HintLabel.Text = "Incorrect password or IV!" AndAlso open.OpenButton.Enabled)

            attempt = "pw-open"
            open.OpenButton.PerformClick()
            WaitFor(Function() open.DialogResult = DialogResult.OK)
        End Using
        Assert.Equal(name, DatabaseManager.GetCurrentFile())
        Assert.NotNull(DatabaseManager.GetItems())
    End Sub

    <Fact>
    Public Sub PasswordRecordAddsWithAGeneratedPasswordAndEdits()
        Dim name As String = OpenNew("pw")
        ' With RandomPwdAlwaysAsk on, Generate shows the options dialog. The handler fills it with
        ' length 12, only the fifth box checked and "#@" as own characters.
        Settings.Default.RandomPwdAlwaysAsk = True
        Dialogs.Answer(Sub(dialog)
                           Dim options As frmRandomPasswordSettings = TryCast(dialog, frmRandomPasswordSettings)
                           If options Is Nothing Then Return
                           options.txtLength.Text = "12"
                           options.MaterialCheckBox1.Checked = False
                           options.MaterialCheckBox2.Checked = False
                           options.MaterialCheckBox3.Checked = False
                           options.MaterialCheckBox4.Checked = False
                           options.MaterialCheckBox5.Checked = True
                           options.txtChars.Text = "#@"
                           options.btnConfirm.PerformClick()
                       End Sub)
        ' The save thread runs with the cross-thread check on (set after Load).
        Try
            Using record As New frmPasswordRecord
                record.Show()
                Control.CheckForIllegalCrossThreadCalls = True
                record.TxtDescription.Text = "Mail"
                record.TxtUrl.Text = "https://mail.example"
                record.TxtUsername.Text = "ann"
                record.TxtEmail.Text = "ann@mail.example"
                record.BtnGenerate.PerformClick()
                ' The length and characters are checked right after the click, so generation fills
                ' the box before Confirm is pressed.
                Assert.Equal(12, record.txtPassword.Text.Length)
                Assert.All(record.txtPassword.Text, Sub(c) Assert.True("#@".IndexOf(c) >= 0))
                record.BtnConfirm.PerformClick()
                WaitFor(Function() record.DialogResult = DialogResult.OK)
            End Using
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
        End Try

        Dim added As PasswordItem = DatabaseManager.GetItems().Items().Single()
        Assert.Equal("Mail", added.Description())
        Assert.Equal("ann@mail.example", added.Email())
        Using edit As New frmPasswordRecord
            edit.Show()
            ' Filling TxtId puts the form in edit mode, so Confirm updates that item instead of
            ' adding one.
            edit.TxtId.Text = added.InternalId()
            edit.TxtUrl.Text = added.SiteName()
            edit.TxtUsername.Text = "ann2"
            edit.txtPassword.Text = added.Password()
            edit.BtnConfirm.PerformClick()
            WaitFor(Function() edit.DialogResult = DialogResult.OK)
        End Using
        ' The reload proves the edit was written to the file.
        Load(name, "pw")
        Assert.Equal("ann2", DatabaseManager.GetItems().Items().Single().UserName())
    End Sub

    <Fact>
    Public Sub PasswordRecordShowsTheErrorOfAFailedSave()
        ' With an empty list, the id NOPE is unknown. The save fails, and the form must show
        ' NotFound in red and enable Confirm again.
        DatabaseManager.SetItems(New PasswordItems)
        Using edit As New frmPasswordRecord
            edit.Show()
            edit.TxtId.Text = "NOPE"
            edit.BtnConfirm.PerformClick()
            WaitFor(Function() edit.LblHint.Text = NotFound AndAlso edit.BtnConfirm.Enabled)
            Assert.Equal(Color.Red, edit.LblHint.ForeColor)
        End Using
    End Sub

    <Fact>
    Public Sub ApplicationChosenInSelectSiteIsACommandTheOpenerSplits()
        ' The handler plays two roles. On the first click it picks an application and confirms. On
        ' the second, the radio button is already checked from the record's URL, so it copies the
        ' fields and cancels.
        Dim shownPath As String = Nothing
        Dim shownArguments As String = Nothing
        Dialogs.Answer(Sub(dialog)
                           Dim site As frmSelectSite = TryCast(dialog, frmSelectSite)
                           If site Is Nothing Then Return
                           If site.AppRadioButton.Checked Then
                               shownPath = site.AppPathTextField.Text
                               shownArguments = site.AppArgsTextField.Text
                               site.DialogResult = DialogResult.Cancel
                               Return
                           End If
                           site.AppRadioButton.Checked = True
                           site.AppPathTextField.Text = "/usr/bin/my tool"
                           site.AppArgsTextField.Text = "-x file"
                           site.ConfirmButton.PerformClick()
                       End Sub)
        Using record As New frmPasswordRecord
            record.Show()
            record.BtnSelectSite.PerformClick()
            Dim arguments As String = String.Empty
            ' The chosen application is stored in TxtUrl as one command. SplitCommand must keep
            ' the space inside the path and return the arguments separately.
            Assert.Equal("/usr/bin/my tool", DialogHelper.SplitCommand(record.TxtUrl.Text, arguments))
            Assert.Equal("-x file", arguments)

            record.BtnSelectSite.PerformClick()
            Assert.Equal("/usr/bin/my tool", shownPath)
            Assert.Equal("-x file", shownArguments)
        End Using
    End Sub

    <Fact>
    Public Sub ImportFormAddsTheBrowserLogins()
        Dim name As String = OpenNew("pw")
        ' The export folder may not exist yet in the data folder, so it is created before the CSV
        ' is written.
        Directory.CreateDirectory(PasswordSource.GetExportFolder())
        Dim export As String = Path.Combine(PasswordSource.GetExportFolder(), "Chrome.csv")
        ' Two rows. The second password is quoted because it contains a comma, which the import
        ' must keep as part of the value.
        File.WriteAllText(export, "name,url,username,password" & vbLf & "Shop,https://shop.example,bob,b0b" & vbLf & "Forum,https://forum.example,carol,""c,pw""" & vbLf)
        ' Every confirmation the import shows is answered with OK.
        Dialogs.Answer(Sub(dialog) dialog.DialogResult = DialogResult.OK)
        Try
            Using import As New frmImportPasswords
                import.Show()
                ' The import threads run with the cross-thread check on (set after Load).
                Control.CheckForIllegalCrossThreadCalls = True
                ' The hint reaching a total of 2 shows that both rows were parsed before Confirm
                ' is pressed.
                WaitFor(Function() import.lblHint.Text.StartsWith("Total Accounts with Password 2"))
                import.btnConfirm.PerformClick()
                WaitFor(Function() import.DialogResult = DialogResult.OK)
            End Using
        Finally
            Control.CheckForIllegalCrossThreadCalls = False
            File.Delete(export)
        End Try

        Load(name, "pw")
        Dim shop As PasswordItem = DatabaseManager.GetItems().Items(0)
        ' Notes receive an import label built from the export file's name.
        Assert.Equal({"https://shop.example", "bob", "b0b", "Shop", "Imported - Chrome"}, {shop.SiteName(), shop.UserName(), shop.Password(), shop.Description(), shop.Notes})
        Assert.Equal("c,pw", DatabaseManager.GetItems().Items(1).Password())
    End Sub

    <Fact>
    Public Sub ChangePasswordFormReencryptsAfterAMismatch()
        Dim name As String = OpenNew("old-pw")
        DatabaseManager.AddNewItem("s", "u", "p", "e", "d", "n", False)
        ' The re-keyed database will use 15 iterations.
        AnswerAdvanced("15")
        Using change As New frmChangeDBPassword
            change.Show()
            ' The change thread runs with the cross-thread check on.
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                ' Opens the advanced-parameters dialog answered by AnswerAdvanced.
                change.MaterialRaisedButton1.PerformClick()
                change.txtPass.Text = "new-pw"
                change.txtPassConfirm.Text = "other"
                change.btnConfirm.PerformClick()
                ' The mismatch is refused with the hint, and Confirm is enabled again for the
                ' second try.
                WaitFor(Function() change.lblHint.Text = "Passwords do not match!" AndAlso change.btnConfirm.Enabled)

                change.txtPassConfirm.Text = "new-pw"
                change.btnConfirm.PerformClick()
                WaitFor(Function() change.lblHint.Text = "Database successfully changed" AndAlso change.btnConfirm.Enabled)
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
        End Using
        ' The file now opens with the new password and 15 iterations, and it still holds its item.
        Assert.Equal(Success, Load(name, "new-pw", 15))
        Assert.Single(DatabaseManager.GetItems().Items())
    End Sub

    <Fact>
    Public Sub AdvancedParametersRefuseNonNumericIterations()
        Using advanced As New frmAdvancedEncryptionParams
            advanced.Show()
            ' Valid salts are entered so the iterations box is the only bad field.
            advanced.IvTextBox.Text = AppConstants.LargeSalt
            advanced.SaltTextBox.Text = AppConstants.Salt
            advanced.IterationsTextBox.Text = "many"
            advanced.OkButton.PerformClick()
            Assert.Equal("Iterations must be a numeric value.", advanced.StatusLabel.Text)
            Assert.NotEqual(DialogResult.OK, advanced.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub RandomPasswordSettingsRefuseNoCharacters()
        Dim message As String = Nothing
        ' Records the message box text and closes the box, so the assertion can read what the
        ' refusal showed.
        Dialogs.Answer(Sub(dialog)
                           Dim box As frmMessageBox = TryCast(dialog, frmMessageBox)
                           If box Is Nothing Then Return
                           message = box.MessageLabel.Text
                           box.DialogResult = DialogResult.OK
                       End Sub)
        Using options As New frmRandomPasswordSettings
            options.Show()
            options.MaterialCheckBox1.Checked = False
            options.MaterialCheckBox2.Checked = False
            options.MaterialCheckBox3.Checked = False
            options.MaterialCheckBox4.Checked = False
            options.MaterialCheckBox5.Checked = False
            options.btnConfirm.PerformClick()
            Assert.Equal("You must tell me what characters to use in the password", message)
            ' The settings form is not closed with OK after the refusal.
            Assert.NotEqual(DialogResult.OK, options.DialogResult)
        End Using
    End Sub

    <Fact>
    Public Sub RecentlyDeletedRestoresTheSelectedItem()
        Dim name As String = OpenNew("pw")
        ' Two in-memory adds. The first is then trashed by hand and the file saved, so the trash
        ' form lists exactly one item.
        DatabaseManager.AddNewItem("s", "u", "p", "e", "trashed", "n", True)
        DatabaseManager.AddNewItem("s", "u", "p", "e", "live", "n", True)
        DatabaseManager.GetItems().Items(0).DeletedItem = True
        DatabaseManager.SaveDatabase(False)
        Dialogs.Answer(Sub(dialog) dialog.DialogResult = DialogResult.OK)
        Using trash As New frmRecentlyDeleted
            trash.Show()
            Assert.Equal(1, trash.lv1.Items.Count)
            trash.lv1.Items(0).Selected = True
            ' Restores the selected item.
            trash.MaterialFlatButton1.PerformClick()
            ' The hint changes once the list is empty after the restore.
            WaitFor(Function() trash.lblHint.Text = "No deleted items to display")
            ' RestoredPasswords counts the items restored during this session of the form.
            Assert.Equal(1, trash.RestoredPasswords)
        End Using
        Load(name, "pw")
        Assert.DoesNotContain(DatabaseManager.GetItems().Items(), Function(item) item.DeletedItem)
    End Sub

    <Fact>
    Public Sub DeleteDatabaseNeedsTheNameTyped()
        Dim name As String = NewName()
        ' The database is created but not loaded; the delete form works from the name alone.
        DatabaseManager.CreateDatabase(name, "pw", AppConstants.LargeSalt, AppConstants.Salt, Rounds, False)
        Using delete As New frmDeleteDB
            delete.DBName = name
            delete.Show()
            ' A lower-case name keeps Delete disabled, so the typed name must match in case too.
            delete.txtDBName.Text = name.ToLower()
            Assert.False(delete.btnDelete.Enabled)
            delete.txtDBName.Text = name
            ' The delete thread runs with the cross-thread check on; its last step comes after the
            ' close.
            Control.CheckForIllegalCrossThreadCalls = True
            Try
                delete.btnDelete.PerformClick()
                WaitFor(Function() delete.DialogResult = DialogResult.OK AndAlso delete.btnDelete.Enabled)
            Finally
                Control.CheckForIllegalCrossThreadCalls = False
            End Try
        End Using
        ' The database's data file is gone afterwards.
        Assert.False(File.Exists(PathHelper.GetNamedDataFile(name)))
    End Sub

#End Region

End Class
