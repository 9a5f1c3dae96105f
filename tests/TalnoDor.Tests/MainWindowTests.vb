Imports MaterialSkin
Imports Xunit
Imports Settings = TalnoDor.My.MySettings

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The main window, driven through its own controls. Showing it runs Load and the start
''' procedure, whose open-database prompt is cancelled.
''' </summary>
Public Class MainWindowTests

    ''' <summary>
    ''' Sets WelcomeShown before the window exists, so Load starts without the welcome step. Answer
    ''' is started before Show, so its timer is already running when Load's start procedure opens
    ''' the modal open-database prompt, which Cancel then dismisses. Each call adds another timer,
    ''' but every timer reads the shared Handler and _seen list, so each dialog is answered once,
    ''' with the latest handler.
    ''' </summary>
    Private Shared Function OpenMainWindow() As frmMain
        Settings.Default.WelcomeShown = True
        Dialogs.Answer(AddressOf Dialogs.Cancel)
        Dim window As New frmMain
        window.Show()
        Return window
    End Function

    ''' <summary>
    ''' Builds a one-entry database in memory and hands it to DatabaseManager before the window
    ''' opens. The window is returned with the Passwords tab showing and its only row selected,
    ''' because the copy and close tests act on that selection.
    ''' </summary>
    Private Shared Function OpenWithEntry() As frmMain
        Dim items As New PasswordItems
        Dim entry As New PasswordItem
        entry.InternalId("1") : entry.UserName("alice") : entry.Password("s3cret!") : entry.Email("alice@example.org")
        entry.SiteName("https://example.org") : entry.Description("Mail")
        items.Items().Add(entry)
        DatabaseManager.SetItems(items)
        Dim window As frmMain = OpenMainWindow()
        ' The test relies on this progress report to fill ListView; selecting Items(0) below
        ' throws if the list is still empty.
        DatabaseManager.RaiseProgress(1)
        window.TabControl.SelectedTab = window.TabPage2
        window.ListView.Items(0).Selected = True
        Return window
    End Function

    <Fact>
    Public Sub LoadShowsSettingsProductAndVersion()
        Using window As frmMain = OpenMainWindow()
            Dim info As New ApplicationServices.AssemblyInfo(Reflection.Assembly.GetEntryAssembly())
            Assert.Equal(info.ProductName, window.lblProductName.Text)
            Assert.Equal("Version: " & info.Version.ToString, window.lblVersion.Text)
            Assert.Equal(info.Copyright, window.lblCopyright.Text)
            ' RadioButton6 is the radio that SettingsRadiosAreSaved shows storing "Rijndael".
            Assert.True(window.RadioButton6.Checked)
            Assert.Equal(5, window.TabControl.TabPages.Count)
        End Using
    End Sub

    <Fact>
    Public Sub ThemeChoiceIsSavedAndApplied()
        Using window As frmMain = OpenMainWindow()
            window.rbLight.PerformClick()
            Assert.Equal(1, Settings.Default.Theme)
            Assert.Equal(MaterialSkinManager.Themes.LIGHT, MaterialSkinManager.Instance.Theme)
            window.rbDark.PerformClick()
            Assert.Equal(0, Settings.Default.Theme)
            Assert.Equal(MaterialSkinManager.Themes.DARK, MaterialSkinManager.Instance.Theme)
            ' RadioButton3 stores 2. The last click checks that leaving 2 for the light theme
            ' still saves 1.
            window.RadioButton3.PerformClick()
            Assert.Equal(2, Settings.Default.Theme)
            window.rbLight.PerformClick()
            Assert.Equal(1, Settings.Default.Theme)
        End Using
    End Sub

    <Fact>
    Public Sub SavedDarkRedThemeIsAppliedAtLoad()
        ' Theme 2 is saved and the manager is forced to LIGHT first, so a DARK reading after Load
        ' can only come from Load applying the saved choice. Value 2 gives the dark base with a
        ' back colour of 51,51,51.
        Settings.Default.Theme = 2
        MaterialSkinManager.Instance.Theme = MaterialSkinManager.Themes.LIGHT
        Using window As frmMain = OpenMainWindow()
            Assert.True(window.RadioButton3.Checked)
            Assert.Equal(MaterialSkinManager.Themes.DARK, MaterialSkinManager.Instance.Theme)
            Assert.Equal(Color.FromArgb(51, 51, 51).ToArgb, window.BackColor.ToArgb)
        End Using
    End Sub

    <Fact>
    Public Sub PasswordsTabHoldsTheListTheAddButtonAndTheStatusLine()
        Using window As frmMain = OpenMainWindow()
            window.TabControl.SelectedTab = window.TabPage2
            ' DoEvents lets the newly selected page lay out before any size is read. The
            ' ClientSize check pins the window size, so the containment checks below run against
            ' known dimensions.
            Application.DoEvents()
            Assert.Equal(New Size(880, 580), window.ClientSize)
            ' Bounds are in TabPage2's coordinates, so containment in its ClientRectangle means
            ' the control lies wholly on the page. On failure, the message names the control and
            ' both rectangles.
            For Each item As Control In {window.ListView, window.btnAddPsw, window.lblStatus}
                Assert.True(window.TabPage2.ClientRectangle.Contains(item.Bounds), item.Name & " " & item.Bounds.ToString & " outside " & window.TabPage2.ClientRectangle.ToString)
            Next
        End Using
    End Sub

    <Fact>
    Public Sub SettingsRadiosAreSaved()
        Using window As frmMain = OpenMainWindow()
            ' Each group is clicked one way and then back: first 1, 1, "AES + Feistel", False,
            ' then 0, 0, "Rijndael", True. A handler that saves in only one direction therefore
            ' fails.
            window.RadioButton1.PerformClick()
            window.RadioButton4.PerformClick()
            window.RadioButton7.PerformClick()
            window.RadioButton9.PerformClick()
            Assert.Equal(1, Settings.Default.DefaultStorage)
            Assert.Equal(1, Settings.Default.DoubleClickAction)
            Assert.Equal("AES + Feistel", Settings.Default.CryptoAlgorithm)
            Assert.False(Settings.Default.AutoUpdateEnabled)
            window.RadioButton2.PerformClick()
            window.RadioButton5.PerformClick()
            window.RadioButton6.PerformClick()
            window.RadioButton8.PerformClick()
            Assert.Equal(0, Settings.Default.DefaultStorage)
            Assert.Equal(0, Settings.Default.DoubleClickAction)
            Assert.Equal("Rijndael", Settings.Default.CryptoAlgorithm)
            Assert.True(Settings.Default.AutoUpdateEnabled)
        End Using
    End Sub

    <Fact>
    Public Sub SavedSettingsKeepTheirDefaults()
        ' Reset, one change, Save, then Reload, which reads the stored values back.
        ' CryptoAlgorithm still reading "Rijndael" shows that saving one setting leaves the others
        ' at their defaults.
        Settings.Default.Reset()
        Settings.Default.Theme = 1
        Settings.Default.Save()
        Settings.Default.Reload()
        Assert.Equal("Rijndael", Settings.Default.CryptoAlgorithm)
        Assert.Equal(1, Settings.Default.Theme)
    End Sub

    <Fact>
    Public Sub CopyMenuItemsPutTheRightFieldOnTheClipboard()
        Using window As frmMain = OpenWithEntry()
            ' Each click replaces the clipboard text, so each assertion checks only its own menu
            ' item's field of the selected entry.
            window.CopyPasswordToolStripMenuItem.PerformClick()
            Assert.Equal("s3cret!", Clipboard.GetText())
            window.CopyUsernameToolStripMenuItem.PerformClick()
            Assert.Equal("alice", Clipboard.GetText())
            window.CopyEmailToolStripMenuItem.PerformClick()
            Assert.Equal("alice@example.org", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub CloseDatabaseClearsTheList()
        Using window As frmMain = OpenWithEntry()
            Assert.Equal(1, window.ListView.Items.Count)
            window.TabControl.SelectedTab = window.TabPage1
            ' After closing, the list must be empty and DatabaseManager must hold no items. The
            ' add button must also be off, so no entry can be added without an open database.
            window.CloseButton.PerformClick()
            Assert.Equal(0, window.ListView.Items.Count)
            Assert.Null(DatabaseManager.GetItems())
            Assert.False(window.btnAddPsw.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub IdleTimerClosesTheDatabase()
        Using window As frmMain = OpenWithEntry()
            ' OnTick is not public, so it is called through reflection; each call raises Tick once
            ' without waiting for the interval.
            Dim tick = GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
            Settings.Default.AutoDBCloseTime = 1
            ' With AutoDBCloseTime at 1, the test expects 59 ticks to leave the list alone and the
            ' 60th to close it. In other words, one tick counts as a second and the setting as
            ' minutes.
            For second As Integer = 1 To 59
                tick.Invoke(window.Timer1, {EventArgs.Empty})
            Next
            Assert.Equal(1, window.ListView.Items.Count)
            tick.Invoke(window.Timer1, {EventArgs.Empty})
            Assert.Equal(0, window.ListView.Items.Count)
            Assert.Null(DatabaseManager.GetItems())
        End Using
    End Sub

    <Fact>
    Public Sub DatabaseWrittenUnderTheTokenExtensionIsListed()
        ' The result must equal the text the program resolves for this id. The database list must
        ' then include "Listed", showing that the file is written where GetDatabaseList looks.
        Dim result As String = DatabaseManager.CreateDatabase("Listed", "pw", AppConstants.LargeSalt, AppConstants.Salt, AppConstants.Iterations, False)
        Assert.Equal(StringResolver.ResolveString(-1111924432), result)
        Assert.Contains(DatabaseManager.GetDatabaseList().GetItems(), Function(item) item.GetName() = "Listed")
    End Sub

End Class
