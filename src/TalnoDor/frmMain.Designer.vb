Partial Class frmMain
    Inherits MaterialSkin.Controls.MaterialForm

    Friend WithEvents TabSelector As MaterialSkin.Controls.MaterialTabSelector
    Friend WithEvents TabControl As MaterialSkin.Controls.MaterialTabControl
    Friend WithEvents TabPageOne As TabPage
    Friend WithEvents TabPageTwo As TabPage
    Friend WithEvents FlatButtonOne As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents TabPageThree As TabPage
    Friend WithEvents FlatButtonTwo As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents LabelOne As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TabPageFour As TabPage
    Friend WithEvents Panel As Panel
    Friend WithEvents RadioButtonOne As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents RadioButtonTwo As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents LabelTwo As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LabelThree As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LabelFour As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ImageView As PictureBox
    Friend WithEvents ListView As MaterialSkin.Controls.MaterialListView
    Friend WithEvents ColumnHeaderOne As ColumnHeader
    Friend WithEvents ColumnHeaderTwo As ColumnHeader
    Friend WithEvents ColumnHeaderThree As ColumnHeader
    Friend WithEvents LabelFive As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ContextMenu As MaterialSkin.Controls.MaterialContextMenuStrip
    Friend WithEvents MenuItemOne As ToolStripMenuItem
    Friend WithEvents SeparatorOne As ToolStripSeparator
    Friend WithEvents MenuItemTwo As ToolStripMenuItem
    Friend WithEvents MenuItemThree As ToolStripMenuItem
    Friend WithEvents SeparatorTwo As ToolStripSeparator
    Friend WithEvents MenuItemFour As ToolStripMenuItem
    Friend WithEvents MenuItemFive As ToolStripMenuItem
    Friend WithEvents MenuItemSix As ToolStripMenuItem
    Friend WithEvents LabelSix As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TabPageFive As TabPage
    Friend WithEvents SeparatorThree As ToolStripSeparator
    Friend WithEvents MenuItemSeven As ToolStripMenuItem
    Friend WithEvents FlatButtonThree As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ColumnHeaderFour As ColumnHeader
    Friend WithEvents MenuItemEight As ToolStripMenuItem
    Friend WithEvents MenuItemNine As ToolStripMenuItem
    Friend WithEvents ColumnHeaderFive As ColumnHeader
    Friend WithEvents ColumnHeaderSix As ColumnHeader
    Friend WithEvents ColumnHeaderSeven As ColumnHeader
    Friend WithEvents FlatButtonFour As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents FlatButtonFive As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents LabelSeven As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents Divider As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents FlatButtonSix As MaterialSkin.Controls.MaterialFlatButton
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
    Friend WithEvents LabelFourteen As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LabelFifteen As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents FlatButtonSeven As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents FlatButtonEight As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents FlatButtonNine As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ColumnHeaderEight As ColumnHeader
    Friend WithEvents ColumnHeaderNine As ColumnHeader
    Friend WithEvents ColumnHeaderTen As ColumnHeader
    Friend WithEvents ColumnHeaderEleven As ColumnHeader
    Friend WithEvents ColumnHeaderTwelve As ColumnHeader
    Friend WithEvents FlatButtonTen As MaterialSkin.Controls.MaterialFlatButton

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
        Me.TabPageOne = New TabPage("Start")
        Me.TabPageTwo = New TabPage("Passwords")
        Me.TabPageThree = New TabPage("Settings")
        Me.TabPageFour = New TabPage("Sync")
        Me.TabPageFive = New TabPage("About")
        Me.FlatButtonOne = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButtonTwo = New MaterialSkin.Controls.MaterialFlatButton()
        Me.CloseButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ListView = New MaterialSkin.Controls.MaterialListView()
        Me.ColumnHeaderOne = New ColumnHeader() With {.Text = "ID"}
        Me.ColumnHeaderTwo = New ColumnHeader() With {.Text = "Description"}
        Me.ColumnHeaderThree = New ColumnHeader() With {.Text = "Username"}
        Me.ColumnHeaderFour = New ColumnHeader() With {.Text = "Password"}
        Me.ColumnHeaderFive = New ColumnHeader() With {.Text = "E-mail"}
        Me.ColumnHeaderSix = New ColumnHeader() With {.Text = "Site"}
        Me.ColumnHeaderSeven = New ColumnHeader() With {.Text = "Modified"}
        Me.ColumnHeaderEight = New ColumnHeader() With {.Text = "Added"}
        Me.ContextMenu = New MaterialSkin.Controls.MaterialContextMenuStrip()
        Me.MenuItemOne = New ToolStripMenuItem("Add password")
        Me.SeparatorOne = New ToolStripSeparator()
        Me.MenuItemTwo = New ToolStripMenuItem("Edit password")
        Me.MenuItemThree = New ToolStripMenuItem("Delete password")
        Me.SeparatorTwo = New ToolStripSeparator()
        Me.MenuItemFour = New ToolStripMenuItem("Copy password")
        Me.MenuItemFive = New ToolStripMenuItem("Copy user name")
        Me.MenuItemNine = New ToolStripMenuItem("Copy e-mail")
        Me.MenuItemSix = New ToolStripMenuItem("Auto-type")
        Me.MenuItemEight = New ToolStripMenuItem("Open site")
        Me.SeparatorThree = New ToolStripSeparator()
        Me.MenuItem11 = New ToolStripMenuItem("Share selected password")
        Me.MenuItem10 = New ToolStripMenuItem("Shared passwords")
        Me.Separator3 = New ToolStripSeparator()
        Me.MenuItem8 = New ToolStripMenuItem("Import passwords from browsers")
        Me.MenuItem9 = New ToolStripMenuItem("Recently deleted passwords")
        Me.MenuItem1 = New ToolStripMenuItem("Change database password")
        Me.MenuItemSeven = New ToolStripMenuItem("Lock")
        Me.FlatButtonThree = New MaterialSkin.Controls.MaterialFlatButton()
        Me.LabelFive = New MaterialSkin.Controls.MaterialLabel()
        Me.Panel = New Panel()
        Me.RadioButtonOne = New MaterialSkin.Controls.MaterialRadioButton()
        Me.RadioButtonTwo = New MaterialSkin.Controls.MaterialRadioButton()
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
        Me.LabelSeven = New MaterialSkin.Controls.MaterialLabel()
        Me.RaisedButton1 = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.LabelFourteen = New MaterialSkin.Controls.MaterialLabel()
        Me.FlatButtonFour = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButtonFive = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton11 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton12 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButton1 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.LabelThree = New MaterialSkin.Controls.MaterialLabel()
        Me.lblVersion = New MaterialSkin.Controls.MaterialLabel()
        Me.LabelSix = New MaterialSkin.Controls.MaterialLabel()
        Me.FlatButtonSeven = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButtonEight = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButtonNine = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButtonTen = New MaterialSkin.Controls.MaterialFlatButton()
        Me.FlatButtonSix = New MaterialSkin.Controls.MaterialFlatButton()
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
        Me.TabControl.TabPages.AddRange(New TabPage() {Me.TabPageOne, Me.TabPageTwo, Me.TabPageThree, Me.TabPageFour, Me.TabPageFive})
        Me.TabControl.Size = Me.ClientSize - New Size(0, Me.TabSelector.Height)
        Me.TabPageTwo.Bounds = Me.TabControl.DisplayRectangle
        '
        'Start
        '
        Place(Me.TabPageOne, Me.FlatButtonOne, "Open database", 24, 24, 220, 36)
        Place(Me.TabPageOne, Me.FlatButtonTwo, "New database", 24, 72, 220, 36)
        Place(Me.TabPageOne, Me.CloseButton, "Close database", 24, 120, 220, 36)
        '
        'Passwords
        '
        Me.ListView.Columns.AddRange(New ColumnHeader() {Me.ColumnHeaderOne, Me.ColumnHeaderTwo, Me.ColumnHeaderThree, Me.ColumnHeaderFour, Me.ColumnHeaderFive, Me.ColumnHeaderSix, Me.ColumnHeaderSeven, Me.ColumnHeaderEight})
        Me.ListView.View = View.Details
        Me.ListView.FullRowSelect = True
        Me.ListView.ContextMenuStrip = Me.ContextMenu
        Me.ListView.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.ContextMenu.Items.AddRange(New ToolStripItem() {Me.MenuItemOne, Me.SeparatorOne, Me.MenuItemTwo, Me.MenuItemThree, Me.SeparatorTwo, Me.MenuItemFour, Me.MenuItemFive, Me.MenuItemNine, Me.MenuItemSix, Me.MenuItemEight, Me.SeparatorThree, Me.MenuItem11, Me.MenuItem10, Me.Separator3, Me.MenuItem8, Me.MenuItem9, Me.MenuItem1, Me.MenuItemSeven})
        Place(Me.TabPageTwo, Me.ListView, String.Empty, 8, 8, 860, 420)
        Place(Me.TabPageTwo, Me.FlatButtonThree, "Add password", 8, 440, 160, 36)
        Me.FlatButtonThree.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        Me.FlatButtonThree.Enabled = False
        Place(Me.TabPageTwo, Me.LabelFive, "No databases opened.", 180, 448, 680, 24)
        Me.LabelFive.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        '
        'Settings
        '
        Place(Me.TabPageThree, Me.Panel, String.Empty, 16, 8, 420, 40)
        Place(Me.Panel, Me.RadioButtonOne, "Light", 0, 8, 120, 28)
        Place(Me.Panel, Me.RadioButtonTwo, "Dark", 130, 8, 120, 28)
        Place(Me.Panel, Me.RadioButton3, "Dark red", 260, 8, 140, 28)
        Place(Me.TabPageThree, Me.Panel1, String.Empty, 16, 52, 420, 40)
        Place(Me.Panel1, Me.RadioButton1, "Online storage", 0, 8, 180, 28)
        Place(Me.Panel1, Me.RadioButton2, "Local storage", 200, 8, 180, 28)
        Place(Me.TabPageThree, Me.Panel5, String.Empty, 16, 96, 420, 40)
        Place(Me.Panel5, Me.RadioButton4, "Double-click edits", 0, 8, 180, 28)
        Place(Me.Panel5, Me.RadioButton5, "Double-click copies the password", 200, 8, 220, 28)
        Place(Me.TabPageThree, Me.Panel6, String.Empty, 16, 140, 420, 40)
        Place(Me.Panel6, Me.RadioButton6, "Rijndael", 0, 8, 180, 28)
        Place(Me.Panel6, Me.RadioButton7, "AES + Feistel", 200, 8, 180, 28)
        Place(Me.TabPageThree, Me.Panel7, String.Empty, 16, 184, 420, 40)
        Place(Me.Panel7, Me.RadioButton8, "Update automatically", 0, 8, 180, 28)
        Place(Me.Panel7, Me.RadioButton9, "Update manually", 200, 8, 180, 28)
        Place(Me.TabPageThree, Me.Label5, String.Empty, 16, 236, 600, 24)
        Place(Me.TabPageThree, Me.Label7, String.Empty, 16, 268, 800, 24)
        Place(Me.TabPageThree, Me.FlatButton3, "Random password defaults", 16, 304, 240, 36)
        Place(Me.TabPageThree, Me.FlatButton6, "Telemetry", 272, 304, 160, 36)
        '
        'Sync
        '
        Place(Me.TabPageFour, Me.LabelSeven, String.Empty, 16, 16, 600, 24)
        Place(Me.TabPageFour, Me.RaisedButton1, "Enter API key", 16, 48, 200, 36)
        Place(Me.TabPageFour, Me.LabelFourteen, String.Empty, 16, 96, 840, 24)
        Place(Me.TabPageFour, Me.FlatButtonFour, "Backups", 16, 136, 200, 36)
        Place(Me.TabPageFour, Me.FlatButtonFive, "Migrate to cloud", 232, 136, 200, 36)
        Place(Me.TabPageFour, Me.FlatButton11, "Enable deployment", 16, 184, 200, 36)
        Place(Me.TabPageFour, Me.FlatButton12, "Deployment account", 232, 184, 200, 36)
        Place(Me.TabPageFour, Me.FlatButton1, "Reset sync key", 448, 184, 200, 36)
        '
        'About
        '
        Place(Me.TabPageFive, Me.LabelThree, String.Empty, 16, 16, 400, 24)
        Place(Me.TabPageFive, Me.lblVersion, String.Empty, 16, 48, 400, 24)
        Place(Me.TabPageFive, Me.LabelSix, String.Empty, 16, 80, 600, 24)
        Place(Me.TabPageFive, Me.FlatButtonSeven, "Website", 16, 120, 160, 36)
        Place(Me.TabPageFive, Me.FlatButtonEight, "Support", 184, 120, 160, 36)
        Place(Me.TabPageFive, Me.FlatButtonNine, "Help", 352, 120, 160, 36)
        Place(Me.TabPageFive, Me.FlatButtonTen, "Buy premium", 16, 168, 160, 36)
        Place(Me.TabPageFive, Me.FlatButtonSix, "Check for updates", 184, 168, 160, 36)
        Place(Me.TabPageFive, Me.FlatButton2, "Import plug-in", 352, 168, 160, 36)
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
