<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOpenDatabase
    Inherits MaterialSkin.Controls.MaterialForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.DatabaseListView = New MaterialSkin.Controls.MaterialListView()
        Me.NameColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ModifiedColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DetailColumnHeader = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.DatabaseContextMenu = New MaterialSkin.Controls.MaterialContextMenuStrip()
        Me.DeleteDatabaseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LocalRadioButton = New MaterialSkin.Controls.MaterialRadioButton()
        Me.OnlineRadioButton = New MaterialSkin.Controls.MaterialRadioButton()
        Me.OpenButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.HintLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.ApiCheckTimer = New System.Windows.Forms.Timer(Me.components)
        Me.NewDatabaseButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.EnableOnlineButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.DatabaseContextMenu.SuspendLayout()
        Me.SuspendLayout()
        '
        'DatabaseListView
        '
        Me.DatabaseListView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DatabaseListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DatabaseListView.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.NameColumnHeader, Me.ModifiedColumnHeader, Me.DetailColumnHeader})
        Me.DatabaseListView.ContextMenuStrip = Me.DatabaseContextMenu
        Me.DatabaseListView.Depth = 0
        Me.DatabaseListView.Font = New System.Drawing.Font("Roboto", 24.0!)
        Me.DatabaseListView.FullRowSelect = True
        Me.DatabaseListView.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.DatabaseListView.Location = New System.Drawing.Point(12, 153)
        Me.DatabaseListView.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.DatabaseListView.MouseState = MaterialSkin.MouseState.OUT
        Me.DatabaseListView.MultiSelect = False
        Me.DatabaseListView.Name = "DatabaseListView"
        Me.DatabaseListView.OwnerDraw = True
        Me.DatabaseListView.Size = New System.Drawing.Size(800, 282)
        Me.DatabaseListView.TabIndex = 0
        Me.DatabaseListView.UseCompatibleStateImageBehavior = False
        Me.DatabaseListView.View = System.Windows.Forms.View.Details
        '
        'NameColumnHeader
        '
        Me.NameColumnHeader.Text = "Database Name"
        Me.NameColumnHeader.Width = 276
        '
        'ModifiedColumnHeader
        '
        Me.ModifiedColumnHeader.Text = "Size"
        Me.ModifiedColumnHeader.Width = 262
        '
        'DetailColumnHeader
        '
        Me.DetailColumnHeader.Text = "Last Modified"
        Me.DetailColumnHeader.Width = 265
        '
        'DatabaseContextMenu
        '
        Me.DatabaseContextMenu.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.DatabaseContextMenu.Depth = 0
        Me.DatabaseContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DeleteDatabaseMenuItem})
        Me.DatabaseContextMenu.MouseState = MaterialSkin.MouseState.HOVER
        Me.DatabaseContextMenu.Name = "DatabaseContextMenu"
        Me.DatabaseContextMenu.Size = New System.Drawing.Size(158, 26)
        '
        'DeleteDatabaseMenuItem
        '
        Me.DeleteDatabaseMenuItem.Name = "DeleteDatabaseMenuItem"
        Me.DeleteDatabaseMenuItem.Size = New System.Drawing.Size(157, 22)
        Me.DeleteDatabaseMenuItem.Text = "Delete Database"
        '
        'LocalRadioButton
        '
        Me.LocalRadioButton.AutoSize = True
        Me.LocalRadioButton.Checked = True
        Me.LocalRadioButton.Depth = 0
        Me.LocalRadioButton.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.LocalRadioButton.Location = New System.Drawing.Point(12, 74)
        Me.LocalRadioButton.Margin = New System.Windows.Forms.Padding(0)
        Me.LocalRadioButton.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.LocalRadioButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.LocalRadioButton.Name = "LocalRadioButton"
        Me.LocalRadioButton.Ripple = True
        Me.LocalRadioButton.Size = New System.Drawing.Size(62, 30)
        Me.LocalRadioButton.TabIndex = 1
        Me.LocalRadioButton.TabStop = True
        Me.LocalRadioButton.Text = "Local"
        Me.LocalRadioButton.UseVisualStyleBackColor = True
        '
        'OnlineRadioButton
        '
        Me.OnlineRadioButton.AutoSize = True
        Me.OnlineRadioButton.Depth = 0
        Me.OnlineRadioButton.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.OnlineRadioButton.Location = New System.Drawing.Point(12, 112)
        Me.OnlineRadioButton.Margin = New System.Windows.Forms.Padding(0)
        Me.OnlineRadioButton.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.OnlineRadioButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.OnlineRadioButton.Name = "OnlineRadioButton"
        Me.OnlineRadioButton.Ripple = True
        Me.OnlineRadioButton.Size = New System.Drawing.Size(68, 30)
        Me.OnlineRadioButton.TabIndex = 2
        Me.OnlineRadioButton.Text = "Online"
        Me.OnlineRadioButton.UseVisualStyleBackColor = True
        '
        'OpenButton
        '
        Me.OpenButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenButton.AutoSize = True
        Me.OpenButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.OpenButton.Depth = 0
        Me.OpenButton.Enabled = False
        Me.OpenButton.Icon = Nothing
        Me.OpenButton.Location = New System.Drawing.Point(674, 446)
        Me.OpenButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.OpenButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.OpenButton.Name = "OpenButton"
        Me.OpenButton.Primary = False
        Me.OpenButton.Size = New System.Drawing.Size(57, 36)
        Me.OpenButton.TabIndex = 3
        Me.OpenButton.Text = "Open"
        Me.OpenButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(739, 446)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 4
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'HintLabel
        '
        Me.HintLabel.Depth = 0
        Me.HintLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HintLabel.Location = New System.Drawing.Point(9, 442)
        Me.HintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HintLabel.Name = "HintLabel"
        Me.HintLabel.Size = New System.Drawing.Size(658, 42)
        Me.HintLabel.TabIndex = 5
        Me.HintLabel.Text = "Loading list.."
        Me.HintLabel.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ApiCheckTimer
        '
        Me.ApiCheckTimer.Interval = 2000
        '
        'NewDatabaseButton
        '
        Me.NewDatabaseButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewDatabaseButton.AutoSize = True
        Me.NewDatabaseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.NewDatabaseButton.Depth = 0
        Me.NewDatabaseButton.Icon = Nothing
        Me.NewDatabaseButton.Location = New System.Drawing.Point(635, 86)
        Me.NewDatabaseButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.NewDatabaseButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.NewDatabaseButton.Name = "NewDatabaseButton"
        Me.NewDatabaseButton.Primary = False
        Me.NewDatabaseButton.Size = New System.Drawing.Size(177, 36)
        Me.NewDatabaseButton.TabIndex = 6
        Me.NewDatabaseButton.Text = "Create New Database"
        Me.NewDatabaseButton.UseVisualStyleBackColor = True
        '
        'EnableOnlineButton
        '
        Me.EnableOnlineButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EnableOnlineButton.AutoSize = True
        Me.EnableOnlineButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.EnableOnlineButton.Depth = 0
        Me.EnableOnlineButton.Icon = Nothing
        Me.EnableOnlineButton.Location = New System.Drawing.Point(430, 86)
        Me.EnableOnlineButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.EnableOnlineButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.EnableOnlineButton.Name = "EnableOnlineButton"
        Me.EnableOnlineButton.Primary = False
        Me.EnableOnlineButton.Size = New System.Drawing.Size(197, 36)
        Me.EnableOnlineButton.TabIndex = 7
        Me.EnableOnlineButton.Text = "Enable TalveTiaSync™"
        Me.EnableOnlineButton.UseVisualStyleBackColor = True
        Me.EnableOnlineButton.Visible = False
        '
        'frmOpenDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(825, 497)
        Me.Controls.Add(Me.EnableOnlineButton)
        Me.Controls.Add(Me.NewDatabaseButton)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.OpenButton)
        Me.Controls.Add(Me.OnlineRadioButton)
        Me.Controls.Add(Me.LocalRadioButton)
        Me.Controls.Add(Me.DatabaseListView)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOpenDatabase"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "openDB"
        Me.DatabaseContextMenu.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DatabaseListView As MaterialSkin.Controls.MaterialListView
    Friend WithEvents NameColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents ModifiedColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents DetailColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents LocalRadioButton As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents OnlineRadioButton As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents OpenButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents HintLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents DatabaseContextMenu As MaterialSkin.Controls.MaterialContextMenuStrip
    Friend WithEvents DeleteDatabaseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ApiCheckTimer As System.Windows.Forms.Timer
    Friend WithEvents NewDatabaseButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents EnableOnlineButton As MaterialSkin.Controls.MaterialFlatButton
End Class
