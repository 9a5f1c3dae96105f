<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMySharedPasswords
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
        Me.ColumnHeader4 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader5 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader6 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.btnCancel = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnImportAll = New MaterialSkin.Controls.MaterialFlatButton()
        Me.txtNotes = New System.Windows.Forms.TextBox()
        Me.btnImportSelected = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnDeleteSelected = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnDeleteAll = New MaterialSkin.Controls.MaterialFlatButton()
        Me.SuspendLayout()
        '
        'lv1
        '
        Me.lv1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lv1.CheckBoxes = True
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader4, Me.ColumnHeader5, Me.ColumnHeader6})
        Me.lv1.Depth = 0
        Me.lv1.Font = New System.Drawing.Font("Segoe UI", 24.0!)
        Me.lv1.FullRowSelect = True
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.Location = New System.Drawing.Point(19, 79)
        Me.lv1.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.lv1.MouseState = MaterialSkin.MouseState.OUT
        Me.lv1.Name = "lv1"
        Me.lv1.OwnerDraw = True
        Me.lv1.Size = New System.Drawing.Size(467, 511)
        Me.lv1.TabIndex = 1
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Password ID"
        Me.ColumnHeader4.Width = 92
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Title"
        Me.ColumnHeader5.Width = 190
        '
        'ColumnHeader6
        '
        Me.ColumnHeader6.Text = "Username"
        Me.ColumnHeader6.Width = 159
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.Depth = 0
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(655, 599)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Primary = False
        Me.btnCancel.Size = New System.Drawing.Size(63, 36)
        Me.btnCancel.TabIndex = 6
        Me.btnCancel.Text = "CANCEL"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnImportAll
        '
        Me.btnImportAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportAll.AutoSize = True
        Me.btnImportAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImportAll.Depth = 0
        Me.btnImportAll.Icon = Nothing
        Me.btnImportAll.Location = New System.Drawing.Point(13, 596)
        Me.btnImportAll.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnImportAll.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnImportAll.Name = "btnImportAll"
        Me.btnImportAll.Primary = False
        Me.btnImportAll.Size = New System.Drawing.Size(99, 36)
        Me.btnImportAll.TabIndex = 5
        Me.btnImportAll.Text = "IMPORT ALL"
        Me.btnImportAll.UseVisualStyleBackColor = True
        '
        'txtNotes
        '
        Me.txtNotes.BackColor = System.Drawing.Color.White
        Me.txtNotes.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtNotes.Cursor = System.Windows.Forms.Cursors.Arrow
        Me.txtNotes.Font = New System.Drawing.Font("Roboto Medium", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txtNotes.Location = New System.Drawing.Point(506, 79)
        Me.txtNotes.Multiline = True
        Me.txtNotes.Name = "txtNotes"
        Me.txtNotes.ReadOnly = True
        Me.txtNotes.Size = New System.Drawing.Size(212, 511)
        Me.txtNotes.TabIndex = 8
        Me.txtNotes.Text = "NO PASSWORD SELECTED..."
        Me.txtNotes.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'btnImportSelected
        '
        Me.btnImportSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnImportSelected.AutoSize = True
        Me.btnImportSelected.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnImportSelected.Depth = 0
        Me.btnImportSelected.Icon = Nothing
        Me.btnImportSelected.Location = New System.Drawing.Point(120, 596)
        Me.btnImportSelected.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnImportSelected.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnImportSelected.Name = "btnImportSelected"
        Me.btnImportSelected.Primary = False
        Me.btnImportSelected.Size = New System.Drawing.Size(141, 36)
        Me.btnImportSelected.TabIndex = 9
        Me.btnImportSelected.Text = "IMPORT SELECTED"
        Me.btnImportSelected.UseVisualStyleBackColor = True
        '
        'btnDeleteSelected
        '
        Me.btnDeleteSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSelected.AutoSize = True
        Me.btnDeleteSelected.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDeleteSelected.Depth = 0
        Me.btnDeleteSelected.Icon = Nothing
        Me.btnDeleteSelected.Location = New System.Drawing.Point(373, 596)
        Me.btnDeleteSelected.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnDeleteSelected.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnDeleteSelected.Name = "btnDeleteSelected"
        Me.btnDeleteSelected.Primary = False
        Me.btnDeleteSelected.Size = New System.Drawing.Size(138, 36)
        Me.btnDeleteSelected.TabIndex = 11
        Me.btnDeleteSelected.Text = "DELETE SELECTED"
        Me.btnDeleteSelected.UseVisualStyleBackColor = True
        '
        'btnDeleteAll
        '
        Me.btnDeleteAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAll.AutoSize = True
        Me.btnDeleteAll.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnDeleteAll.Depth = 0
        Me.btnDeleteAll.Icon = Nothing
        Me.btnDeleteAll.Location = New System.Drawing.Point(269, 596)
        Me.btnDeleteAll.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnDeleteAll.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnDeleteAll.Name = "btnDeleteAll"
        Me.btnDeleteAll.Primary = False
        Me.btnDeleteAll.Size = New System.Drawing.Size(96, 36)
        Me.btnDeleteAll.TabIndex = 10
        Me.btnDeleteAll.Text = "DELETE ALL"
        Me.btnDeleteAll.UseVisualStyleBackColor = True
        '
        'frmMySharedPasswords
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 647)
        Me.Controls.Add(Me.btnDeleteSelected)
        Me.Controls.Add(Me.btnDeleteAll)
        Me.Controls.Add(Me.btnImportSelected)
        Me.Controls.Add(Me.txtNotes)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnImportAll)
        Me.Controls.Add(Me.lv1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMySharedPasswords"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TalnoDor - Sync Manager (Passwords)"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lv1 As MaterialSkin.Controls.MaterialListView
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader6 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnImportAll As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnImportSelected As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnDeleteSelected As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnDeleteAll As MaterialSkin.Controls.MaterialFlatButton
End Class
