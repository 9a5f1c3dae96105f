<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMigrateToCloud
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
        Me.DatabasesComboBox = New System.Windows.Forms.ComboBox()
        Me.DatabaseLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.NameField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.NameLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.HintLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'DatabasesComboBox
        '
        Me.DatabasesComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DatabasesComboBox.Font = New System.Drawing.Font("Open Sans Semibold", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.DatabasesComboBox.FormattingEnabled = True
        Me.DatabasesComboBox.Location = New System.Drawing.Point(128, 88)
        Me.DatabasesComboBox.Name = "cmbDatabases"
        Me.DatabasesComboBox.Size = New System.Drawing.Size(527, 28)
        Me.DatabasesComboBox.TabIndex = 0
        '
        'DatabaseLabel
        '
        Me.DatabaseLabel.AutoSize = True
        Me.DatabaseLabel.Depth = 0
        Me.DatabaseLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.DatabaseLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DatabaseLabel.Location = New System.Drawing.Point(10, 92)
        Me.DatabaseLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.DatabaseLabel.Name = "MaterialLabel2"
        Me.DatabaseLabel.Size = New System.Drawing.Size(115, 19)
        Me.DatabaseLabel.TabIndex = 22
        Me.DatabaseLabel.Text = "Local Database:"
        '
        'NameField
        '
        Me.NameField.Depth = 0
        Me.NameField.Hint = ""
        Me.NameField.Location = New System.Drawing.Point(128, 142)
        Me.NameField.MaxLength = 32767
        Me.NameField.MouseState = MaterialSkin.MouseState.HOVER
        Me.NameField.Name = "txtName"
        Me.NameField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.NameField.SelectedText = ""
        Me.NameField.SelectionLength = 0
        Me.NameField.SelectionStart = 0
        Me.NameField.Size = New System.Drawing.Size(527, 23)
        Me.NameField.TabIndex = 1
        Me.NameField.TabStop = False
        Me.NameField.UseSystemPasswordChar = False
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Depth = 0
        Me.NameLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.NameLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.NameLabel.Location = New System.Drawing.Point(11, 142)
        Me.NameLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.NameLabel.Name = "MaterialLabel1"
        Me.NameLabel.Size = New System.Drawing.Size(96, 19)
        Me.NameLabel.TabIndex = 24
        Me.NameLabel.Text = "Online Name:"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(582, 191)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 3
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.AutoSize = True
        Me.ConfirmButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ConfirmButton.Depth = 0
        Me.ConfirmButton.Icon = Nothing
        Me.ConfirmButton.Location = New System.Drawing.Point(493, 191)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ConfirmButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Primary = False
        Me.ConfirmButton.Size = New System.Drawing.Size(81, 36)
        Me.ConfirmButton.TabIndex = 2
        Me.ConfirmButton.Text = "Migrate"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Depth = 0
        Me.HintLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HintLabel.Location = New System.Drawing.Point(11, 199)
        Me.HintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HintLabel.Name = "lblHint"
        Me.HintLabel.Size = New System.Drawing.Size(368, 19)
        Me.HintLabel.TabIndex = 28
        Me.HintLabel.Text = "Any local database will be migrated to the cloud."
        '
        'frmMigrateToCloud
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 242)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.NameField)
        Me.Controls.Add(Me.NameLabel)
        Me.Controls.Add(Me.DatabasesComboBox)
        Me.Controls.Add(Me.DatabaseLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMigrateToCloud"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Migrate Local Database To Cloud"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DatabasesComboBox As ComboBox
    Friend WithEvents DatabaseLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents NameField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents NameLabel As MaterialSkin.Controls.MaterialLabel
    Friend Shadows WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents HintLabel As MaterialSkin.Controls.MaterialLabel
End Class
