<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBackups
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
        Me.lv1 = New MaterialSkin.Controls.MaterialListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader3 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.cmsRestore = New MaterialSkin.Controls.MaterialContextMenuStrip()
        Me.SetAsLatestVersionOnlineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RestoreToLocalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.cmbDatabases = New System.Windows.Forms.ComboBox()
        Me.lblHint = New MaterialSkin.Controls.MaterialLabel()
        Me.dtFrom = New System.Windows.Forms.DateTimePicker()
        Me.MaterialLabel1 = New MaterialSkin.Controls.MaterialLabel()
        Me.dtTo = New System.Windows.Forms.DateTimePicker()
        Me.MaterialLabel3 = New MaterialSkin.Controls.MaterialLabel()
        Me.btnViewBackups = New MaterialSkin.Controls.MaterialFlatButton()
        Me.cmsRestore.SuspendLayout()
        Me.SuspendLayout()
        '
        'lv1
        '
        Me.lv1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeader3})
        Me.lv1.ContextMenuStrip = Me.cmsRestore
        Me.lv1.Depth = 0
        Me.lv1.Font = New System.Drawing.Font("Lucida Console", 24.0!)
        Me.lv1.FullRowSelect = True
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.Location = New System.Drawing.Point(12, 171)
        Me.lv1.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.lv1.MouseState = MaterialSkin.MouseState.OUT
        Me.lv1.MultiSelect = False
        Me.lv1.Name = "lv1"
        Me.lv1.OwnerDraw = True
        Me.lv1.Size = New System.Drawing.Size(872, 402)
        Me.lv1.TabIndex = 1
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Entry ID"
        Me.ColumnHeader1.Width = 168
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Title"
        Me.ColumnHeader2.Width = 262
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Last Modified (UTC)"
        Me.ColumnHeader3.Width = 441
        '
        'cmsRestore
        '
        Me.cmsRestore.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmsRestore.Depth = 0
        Me.cmsRestore.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetAsLatestVersionOnlineToolStripMenuItem, Me.RestoreToLocalToolStripMenuItem})
        Me.cmsRestore.MouseState = MaterialSkin.MouseState.HOVER
        Me.cmsRestore.Name = "cmsRestore"
        Me.cmsRestore.Size = New System.Drawing.Size(212, 48)
        '
        'SetAsLatestVersionOnlineToolStripMenuItem
        '
        Me.SetAsLatestVersionOnlineToolStripMenuItem.Name = "SetAsLatestVersionOnlineToolStripMenuItem"
        Me.SetAsLatestVersionOnlineToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.SetAsLatestVersionOnlineToolStripMenuItem.Text = "Restore as Latest Version"
        '
        'RestoreToLocalToolStripMenuItem
        '
        Me.RestoreToLocalToolStripMenuItem.Name = "RestoreToLocalToolStripMenuItem"
        Me.RestoreToLocalToolStripMenuItem.Size = New System.Drawing.Size(211, 22)
        Me.RestoreToLocalToolStripMenuItem.Text = "Restore to Local"
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.AutoSize = True
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(14, 94)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = "MaterialLabel2"
        Me.MaterialLabel2.Size = New System.Drawing.Size(76, 19)
        Me.MaterialLabel2.TabIndex = 20
        Me.MaterialLabel2.Text = "Database:"
        '
        'cmbDatabases
        '
        Me.cmbDatabases.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDatabases.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.cmbDatabases.FormattingEnabled = True
        Me.cmbDatabases.Location = New System.Drawing.Point(95, 90)
        Me.cmbDatabases.Name = "cmbDatabases"
        Me.cmbDatabases.Size = New System.Drawing.Size(211, 28)
        Me.cmbDatabases.TabIndex = 21
        '
        'lblHint
        '
        Me.lblHint.AutoSize = True
        Me.lblHint.Depth = 0
        Me.lblHint.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.lblHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHint.Location = New System.Drawing.Point(14, 134)
        Me.lblHint.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(667, 19)
        Me.lblHint.TabIndex = 27
        Me.lblHint.Text = "?"
        '
        'dtFrom
        '
        Me.dtFrom.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtFrom.Location = New System.Drawing.Point(405, 90)
        Me.dtFrom.Name = "dtFrom"
        Me.dtFrom.Size = New System.Drawing.Size(200, 27)
        Me.dtFrom.TabIndex = 28
        '
        'MaterialLabel1
        '
        Me.MaterialLabel1.AutoSize = True
        Me.MaterialLabel1.Depth = 0
        Me.MaterialLabel1.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.MaterialLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel1.Location = New System.Drawing.Point(321, 94)
        Me.MaterialLabel1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel1.Name = "MaterialLabel1"
        Me.MaterialLabel1.Size = New System.Drawing.Size(80, 19)
        Me.MaterialLabel1.TabIndex = 29
        Me.MaterialLabel1.Text = "From Date:"
        '
        'dtTo
        '
        Me.dtTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.dtTo.Location = New System.Drawing.Point(684, 91)
        Me.dtTo.Name = "dtTo"
        Me.dtTo.Size = New System.Drawing.Size(200, 27)
        Me.dtTo.TabIndex = 30
        '
        'MaterialLabel3
        '
        Me.MaterialLabel3.AutoSize = True
        Me.MaterialLabel3.Depth = 0
        Me.MaterialLabel3.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.MaterialLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel3.Location = New System.Drawing.Point(618, 94)
        Me.MaterialLabel3.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel3.Name = "MaterialLabel3"
        Me.MaterialLabel3.Size = New System.Drawing.Size(62, 19)
        Me.MaterialLabel3.TabIndex = 31
        Me.MaterialLabel3.Text = "To Date:"
        '
        'btnViewBackups
        '
        Me.btnViewBackups.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnViewBackups.AutoSize = True
        Me.btnViewBackups.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnViewBackups.Depth = 0
        Me.btnViewBackups.Icon = Nothing
        Me.btnViewBackups.Location = New System.Drawing.Point(766, 127)
        Me.btnViewBackups.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnViewBackups.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnViewBackups.Name = "btnViewBackups"
        Me.btnViewBackups.Primary = False
        Me.btnViewBackups.Size = New System.Drawing.Size(118, 36)
        Me.btnViewBackups.TabIndex = 32
        Me.btnViewBackups.Text = "View Backups"
        Me.btnViewBackups.UseVisualStyleBackColor = True
        '
        'frmBackups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(896, 585)
        Me.Controls.Add(Me.btnViewBackups)
        Me.Controls.Add(Me.MaterialLabel3)
        Me.Controls.Add(Me.dtTo)
        Me.Controls.Add(Me.MaterialLabel1)
        Me.Controls.Add(Me.dtFrom)
        Me.Controls.Add(Me.lblHint)
        Me.Controls.Add(Me.cmbDatabases)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.Controls.Add(Me.lv1)
        Me.Name = "frmBackups"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Backups"
        Me.cmsRestore.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv1 As MaterialSkin.Controls.MaterialListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents cmbDatabases As System.Windows.Forms.ComboBox
    Friend WithEvents lblHint As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents dtFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents MaterialLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents dtTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents MaterialLabel3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents btnViewBackups As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents cmsRestore As MaterialSkin.Controls.MaterialContextMenuStrip
    Friend WithEvents SetAsLatestVersionOnlineToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RestoreToLocalToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
