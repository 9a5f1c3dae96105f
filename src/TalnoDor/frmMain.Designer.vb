Partial Class frmMain
    Inherits MaterialSkin.Controls.MaterialForm

    Friend WithEvents TabSelector As MaterialSkin.Controls.MaterialTabSelector
    Friend WithEvents TabControl As MaterialSkin.Controls.MaterialTabControl
    Friend WithEvents btnOpenDatabase As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnNewDatabase As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents LabelOne As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents Panel As Panel
    Friend WithEvents LabelTwo As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LabelFour As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ImageView As PictureBox
    Friend WithEvents ListView As MaterialSkin.Controls.MaterialListView
    Friend WithEvents lblStatus As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents AutoTypeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnBackups As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnMigrateToCloud As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents Divider As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents btnCheckForUpdates As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents LabelEight As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LabelNine As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents DividerTwo As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents LabelTen As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents DividerThree As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents LabelEleven As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents DividerFour As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents LabelTwelve As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents DividerFive As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents LabelThirteen As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LabelFifteen As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents btnWebsite As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnSupport As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnHelp As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ColumnHeader8 As ColumnHeader
    Friend WithEvents ColumnHeaderNine As ColumnHeader
    Friend WithEvents ColumnHeaderTen As ColumnHeader
    Friend WithEvents ColumnHeaderEleven As ColumnHeader
    Friend WithEvents ColumnHeaderTwelve As ColumnHeader

    ''' <summary>
    ''' Places a control on its parent.
    ''' </summary>
    Private Shared Sub Place(ByVal parent As Control, ByVal item As Control, ByVal text As String, ByVal x As Integer, ByVal y As Integer, ByVal width As Integer, ByVal height As Integer)
        item.Text = text
        item.Location = New Point(x, y)
        item.Size = New Size(width, height)
        parent.Controls.Add(item)
    End Sub

    Private Sub InitializeComponent()
        Me._components = New System.ComponentModel.Container()
        Me.TabSelector = New MaterialSkin.Controls.MaterialTabSelector()
        Me.TabControl = New MaterialSkin.Controls.MaterialTabControl()
        Me.TabPage1 = New TabPage("Start")
        Me.TabPage2 = New TabPage("Passwords")
        Me.TabPage3 = New TabPage("Settings")
        Me.TabPage4 = New TabPage("Sync")
        Me.TabPage5 = New TabPage("About")
        Me.btnOpenDatabase = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnNewDatabase = New MaterialSkin.Controls.MaterialFlatButton()
        Me.CloseButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ListView = New MaterialSkin.Controls.MaterialListView()
        Me.ColumnHeader1 = New ColumnHeader() With {.Text = "ID"}
        Me.ColumnHeader2 = New ColumnHeader() With {.Text = "Description"}
        Me.ColumnHeader3 = New ColumnHeader() With {.Text = "Username"}
        Me.ColumnHeader4 = New ColumnHeader() With {.Text = "Password"}
        Me.ColumnHeader5 = New ColumnHeader() With {.Text = "E-mail"}
        Me.ColumnHeader6 = New ColumnHeader() With {.Text = "Site"}
        Me.ColumnHeader7 = New ColumnHeader() With {.Text = "Modified"}
        Me.ColumnHeader8 = New ColumnHeader() With {.Text = "Added"}
        Me.MaterialContextMenuStrip1 = New MaterialSkin.Controls.MaterialContextMenuStrip()
        Me.AddPasswordToolStripMenuItem = New ToolStripMenuItem("Add password")
        Me.ToolStripMenuItem1 = New ToolStripSeparator()
        Me.EditPasswordToolStripMenuItem = New ToolStripMenuItem("Edit password")
        Me.DeletePasswordToolStripMenuItem = New ToolStripMenuItem("Delete password")
        Me.ToolStripMenuItem2 = New ToolStripSeparator()
        Me.CopyPasswordToolStripMenuItem = New ToolStripMenuItem("Copy password")
        Me.CopyUsernameToolStripMenuItem = New ToolStripMenuItem("Copy user name")
        Me.CopyEmailToolStripMenuItem = New ToolStripMenuItem("Copy e-mail")
        Me.AutoTypeToolStripMenuItem = New ToolStripMenuItem("Auto-type")
        Me.OpenSiteToolStripMenuItem = New ToolStripMenuItem("Open site")
        Me.ToolStripMenuItem3 = New ToolStripSeparator()
        Me.MenuItem11 = New ToolStripMenuItem("Share selected password")
        Me.MenuItem10 = New ToolStripMenuItem("Shared passwords")
        Me.Separator3 = New ToolStripSeparator()
        Me.MenuItem8 = New ToolStripMenuItem("Import passwords from browsers")
        Me.MenuItem9 = New ToolStripMenuItem("Recently deleted passwords")
        Me.MenuItem1 = New ToolStripMenuItem("Change database password")
        Me.LockApplicationToolStripMenuItem = New ToolStripMenuItem("Lock")
        Me.btnAddPsw = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblStatus = New MaterialSkin.Controls.MaterialLabel()
        Me.Panel = New Panel()
        Me.rbLight = New MaterialSkin.Controls.MaterialRadioButton()
        Me.rbDark = New MaterialSkin.Controls.MaterialRadioButton()
        Me.RadioButton3 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.Panel1 = New Panel()
        Me.RadioButton1 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.RadioButton2 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.Panel5 = New Panel()
        Me.RadioButton4 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.RadioButton5 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.Panel6 = New Panel()
        Me.RadioButton6 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.RadioButton7 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.Panel7 = New Panel()
        Me.RadioButton8 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.RadioButton9 = New MaterialSkin.Controls.MaterialRadioButton()
        Me.Label5 = New MaterialSkin.Controls.MaterialLabel()
        Me.Label7 = New MaterialSkin.Controls.MaterialLabel()
        Me.FlatButton3 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton6 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblAPIStatus = New MaterialSkin.Controls.MaterialLabel()
        Me.RaisedButton1 = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.lblDBSyncStatus = New MaterialSkin.Controls.MaterialLabel()
        Me.btnBackups = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnMigrateToCloud = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton11 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton12 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton1 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblProductName = New MaterialSkin.Controls.MaterialLabel()
        Me.lblVersion = New MaterialSkin.Controls.MaterialLabel()
        Me.lblCopyright = New MaterialSkin.Controls.MaterialLabel()
        Me.btnWebsite = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnSupport = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnHelp = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnBuyPremium = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnCheckForUpdates = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton2 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.Timer1 = New Timer(Me._components)
        Me.SuspendLayout()
        '
        'Tabs
        '
        Me.ClientSize = New Size(880, 580)
        Me.TabSelector.BaseTabControl = Me.TabControl
        Me.TabSelector.Dock = DockStyle.Top
        Me.TabSelector.Height = 48
        Me.TabControl.Dock = DockStyle.Fill
        Me.TabControl.TabPages.AddRange(New TabPage() {Me.TabPage1, Me.TabPage2, Me.TabPage3, Me.TabPage4, Me.TabPage5})
        Me.TabControl.Size = Me.ClientSize - New Size(0, Me.TabSelector.Height)
        Me.TabPage2.Bounds = Me.TabControl.DisplayRectangle
        '
        'Start
        '
        Place(Me.TabPage1, Me.btnOpenDatabase, "Open database", 24, 24, 220, 36)
        Place(Me.TabPage1, Me.btnNewDatabase, "New database", 24, 72, 220, 36)
        Place(Me.TabPage1, Me.CloseButton, "Close database", 24, 120, 220, 36)
        '
        'Passwords
        '
        Me.ListView.Columns.AddRange(New ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6, Me.ColumnHeader7, Me.ColumnHeader8})
        Me.ListView.View = View.Details
        Me.ListView.FullRowSelect = True
        Me.ListView.ContextMenuStrip = Me.MaterialContextMenuStrip1
        Me.ListView.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.MaterialContextMenuStrip1.Items.AddRange(New ToolStripItem() {Me.AddPasswordToolStripMenuItem, Me.ToolStripMenuItem1, Me.EditPasswordToolStripMenuItem, Me.DeletePasswordToolStripMenuItem, Me.ToolStripMenuItem2, Me.CopyPasswordToolStripMenuItem, Me.CopyUsernameToolStripMenuItem, Me.CopyEmailToolStripMenuItem, Me.AutoTypeToolStripMenuItem, Me.OpenSiteToolStripMenuItem, Me.ToolStripMenuItem3, Me.MenuItem11, Me.MenuItem10, Me.Separator3, Me.MenuItem8, Me.MenuItem9, Me.MenuItem1, Me.LockApplicationToolStripMenuItem})
        Place(Me.TabPage2, Me.ListView, String.Empty, 8, 8, 860, 420)
        Place(Me.TabPage2, Me.btnAddPsw, "Add password", 8, 440, 160, 36)
        Me.btnAddPsw.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.btnAddPsw.Enabled = False
        Place(Me.TabPage2, Me.lblStatus, "No databases opened.", 180, 448, 680, 24)
        Me.lblStatus.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        '
        'Settings
        '
        Place(Me.TabPage3, Me.Panel, String.Empty, 16, 8, 420, 40)
        Place(Me.Panel, Me.rbLight, "Light", 0, 8, 120, 28)
        Place(Me.Panel, Me.rbDark, "Dark", 130, 8, 120, 28)
        Place(Me.Panel, Me.RadioButton3, "Dark red", 260, 8, 140, 28)
        Place(Me.TabPage3, Me.Panel1, String.Empty, 16, 52, 420, 40)
        Place(Me.Panel1, Me.RadioButton1, "Online storage", 0, 8, 180, 28)
        Place(Me.Panel1, Me.RadioButton2, "Local storage", 200, 8, 180, 28)
        Place(Me.TabPage3, Me.Panel5, String.Empty, 16, 96, 420, 40)
        Place(Me.Panel5, Me.RadioButton4, "Double-click edits", 0, 8, 180, 28)
        Place(Me.Panel5, Me.RadioButton5, "Double-click copies the password", 200, 8, 220, 28)
        Place(Me.TabPage3, Me.Panel6, String.Empty, 16, 140, 420, 40)
        Place(Me.Panel6, Me.RadioButton6, "Rijndael", 0, 8, 180, 28)
        Place(Me.Panel6, Me.RadioButton7, "AES + Feistel", 200, 8, 180, 28)
        Place(Me.TabPage3, Me.Panel7, String.Empty, 16, 184, 420, 40)
        Place(Me.Panel7, Me.RadioButton8, "Update automatically", 0, 8, 180, 28)
        Place(Me.Panel7, Me.RadioButton9, "Update manually", 200, 8, 180, 28)
        Place(Me.TabPage3, Me.Label5, String.Empty, 16, 236, 600, 24)
        Place(Me.TabPage3, Me.Label7, String.Empty, 16, 268, 800, 24)
        Place(Me.TabPage3, Me.FlatButton3, "Random password defaults", 16, 304, 240, 36)
        Place(Me.TabPage3, Me.FlatButton6, "Telemetry", 272, 304, 160, 36)
        '
        'Sync
        '
        Place(Me.TabPage4, Me.lblAPIStatus, String.Empty, 16, 16, 600, 24)
        Place(Me.TabPage4, Me.RaisedButton1, "Enter API key", 16, 48, 200, 36)
        Place(Me.TabPage4, Me.lblDBSyncStatus, String.Empty, 16, 96, 840, 24)
        Place(Me.TabPage4, Me.btnBackups, "Backups", 16, 136, 200, 36)
        Place(Me.TabPage4, Me.btnMigrateToCloud, "Migrate to cloud", 232, 136, 200, 36)
        Place(Me.TabPage4, Me.FlatButton11, "Enable deployment", 16, 184, 200, 36)
        Place(Me.TabPage4, Me.FlatButton12, "Deployment account", 232, 184, 200, 36)
        Place(Me.TabPage4, Me.FlatButton1, "Reset sync key", 448, 184, 200, 36)
        '
        'About
        '
        Place(Me.TabPage5, Me.lblProductName, String.Empty, 16, 16, 400, 24)
        Place(Me.TabPage5, Me.lblVersion, String.Empty, 16, 48, 400, 24)
        Place(Me.TabPage5, Me.lblCopyright, String.Empty, 16, 80, 600, 24)
        Place(Me.TabPage5, Me.btnWebsite, "Website", 16, 120, 160, 36)
        Place(Me.TabPage5, Me.btnSupport, "Support", 184, 120, 160, 36)
        Place(Me.TabPage5, Me.btnHelp, "Help", 352, 120, 160, 36)
        Place(Me.TabPage5, Me.btnBuyPremium, "Buy premium", 16, 168, 160, 36)
        Place(Me.TabPage5, Me.btnCheckForUpdates, "Check for updates", 184, 168, 160, 36)
        Place(Me.TabPage5, Me.FlatButton2, "Import plug-in", 352, 168, 160, 36)
        '
        'Timer1
        '
        Me.Timer1.Interval = 1000
        '
        'frmMain
        '
        Me.Controls.Add(Me.TabControl)
        Me.Controls.Add(Me.TabSelector)
        Me.KeyPreview = True
        Me.Text = "TalnoDor"
        Me.ResumeLayout(False)
    End Sub
End Class
