<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResetSyncKey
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
        Me.HintLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmKeyField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.ConfirmKeyLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SyncKeyField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.SyncKeyLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left),System.Windows.Forms.AnchorStyles)
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Depth = 0
        Me.HintLabel.Font = New System.Drawing.Font("Roboto", 11!)
        Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.HintLabel.Location = New System.Drawing.Point(12, 175)
        Me.HintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HintLabel.Name = "lblHint"
        Me.HintLabel.Size = New System.Drawing.Size(261, 19)
        Me.HintLabel.TabIndex = 6
        Me.HintLabel.Text = "For extra security"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(478, 167)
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
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.AutoSize = True
        Me.ConfirmButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ConfirmButton.Depth = 0
        Me.ConfirmButton.Icon = Nothing
        Me.ConfirmButton.Location = New System.Drawing.Point(389, 167)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ConfirmButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Primary = False
        Me.ConfirmButton.Size = New System.Drawing.Size(81, 36)
        Me.ConfirmButton.TabIndex = 2
        Me.ConfirmButton.Text = "Confirm"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'ConfirmKeyField
        '
        Me.ConfirmKeyField.Depth = 0
        Me.ConfirmKeyField.Hint = ""
        Me.ConfirmKeyField.Location = New System.Drawing.Point(127, 124)
        Me.ConfirmKeyField.MaxLength = 32767
        Me.ConfirmKeyField.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmKeyField.Name = "MaterialSingleLineTextField2"
        Me.ConfirmKeyField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ConfirmKeyField.SelectedText = ""
        Me.ConfirmKeyField.SelectionLength = 0
        Me.ConfirmKeyField.SelectionStart = 0
        Me.ConfirmKeyField.Size = New System.Drawing.Size(424, 23)
        Me.ConfirmKeyField.TabIndex = 1
        Me.ConfirmKeyField.TabStop = false
        Me.ConfirmKeyField.UseSystemPasswordChar = false
        '
        'ConfirmKeyLabel
        '
        Me.ConfirmKeyLabel.AutoSize = True
        Me.ConfirmKeyLabel.Depth = 0
        Me.ConfirmKeyLabel.Font = New System.Drawing.Font("Roboto", 11!)
        Me.ConfirmKeyLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.ConfirmKeyLabel.Location = New System.Drawing.Point(9, 124)
        Me.ConfirmKeyLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmKeyLabel.Name = "MaterialLabel2"
        Me.ConfirmKeyLabel.Size = New System.Drawing.Size(112, 19)
        Me.ConfirmKeyLabel.TabIndex = 11
        Me.ConfirmKeyLabel.Text = "Confirm New Key"
        '
        'SyncKeyField
        '
        Me.SyncKeyField.Depth = 0
        Me.SyncKeyField.Hint = ""
        Me.SyncKeyField.Location = New System.Drawing.Point(127, 95)
        Me.SyncKeyField.MaxLength = 32767
        Me.SyncKeyField.MouseState = MaterialSkin.MouseState.HOVER
        Me.SyncKeyField.Name = "MaterialSingleLineTextField1"
        Me.SyncKeyField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SyncKeyField.SelectedText = ""
        Me.SyncKeyField.SelectionLength = 0
        Me.SyncKeyField.SelectionStart = 0
        Me.SyncKeyField.Size = New System.Drawing.Size(424, 23)
        Me.SyncKeyField.TabIndex = 0
        Me.SyncKeyField.TabStop = false
        Me.SyncKeyField.UseSystemPasswordChar = false
        '
        'SyncKeyLabel
        '
        Me.SyncKeyLabel.AutoSize = True
        Me.SyncKeyLabel.Depth = 0
        Me.SyncKeyLabel.Font = New System.Drawing.Font("Roboto", 11!)
        Me.SyncKeyLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(0,Byte),Integer))
        Me.SyncKeyLabel.Location = New System.Drawing.Point(9, 95)
        Me.SyncKeyLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.SyncKeyLabel.Name = "MaterialLabel1"
        Me.SyncKeyLabel.Size = New System.Drawing.Size(89, 19)
        Me.SyncKeyLabel.TabIndex = 9
        Me.SyncKeyLabel.Text = "New Sync Key"
        '
        'frmResetSyncKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(564, 218)
        Me.Controls.Add(Me.ConfirmKeyField)
        Me.Controls.Add(Me.ConfirmKeyLabel)
        Me.Controls.Add(Me.SyncKeyField)
        Me.Controls.Add(Me.SyncKeyLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.HintLabel)
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "frmResetSyncKey"
        Me.Sizable = false
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reset Sync Key"
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub

    Friend WithEvents HintLabel As MaterialSkin.Controls.MaterialLabel
    Friend Shadows WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmKeyField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents ConfirmKeyLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents SyncKeyField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents SyncKeyLabel As MaterialSkin.Controls.MaterialLabel
End Class
