<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnterPass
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
        Me.PasswordBox = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.PassLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.ShowPasswordCheck = New MaterialSkin.Controls.MaterialCheckBox()
        Me.AdvancedButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnCancel = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnConfirm = New MaterialSkin.Controls.MaterialFlatButton()
        Me.SuspendLayout()
        '
        'PasswordBox
        '
        Me.PasswordBox.Depth = 0
        Me.PasswordBox.Hint = ""
        Me.PasswordBox.Location = New System.Drawing.Point(97, 80)
        Me.PasswordBox.MaxLength = 32767
        Me.PasswordBox.MouseState = MaterialSkin.MouseState.HOVER
        Me.PasswordBox.Name = "txtPass"
        Me.PasswordBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PasswordBox.SelectedText = ""
        Me.PasswordBox.SelectionLength = 0
        Me.PasswordBox.SelectionStart = 0
        Me.PasswordBox.Size = New System.Drawing.Size(475, 23)
        Me.PasswordBox.TabIndex = 6
        Me.PasswordBox.TabStop = False
        Me.PasswordBox.UseSystemPasswordChar = False
        '
        'PassLabel
        '
        Me.PassLabel.AutoSize = True
        Me.PassLabel.Depth = 0
        Me.PassLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.PassLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PassLabel.Location = New System.Drawing.Point(12, 81)
        Me.PassLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.PassLabel.Name = "MaterialLabel2"
        Me.PassLabel.Size = New System.Drawing.Size(79, 19)
        Me.PassLabel.TabIndex = 5
        Me.PassLabel.Text = "Password :"
        '
        'ShowPasswordCheck
        '
        Me.ShowPasswordCheck.AutoSize = True
        Me.ShowPasswordCheck.Depth = 0
        Me.ShowPasswordCheck.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.ShowPasswordCheck.Location = New System.Drawing.Point(14, 117)
        Me.ShowPasswordCheck.Margin = New System.Windows.Forms.Padding(0)
        Me.ShowPasswordCheck.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.ShowPasswordCheck.MouseState = MaterialSkin.MouseState.HOVER
        Me.ShowPasswordCheck.Name = "MaterialCheckBox1"
        Me.ShowPasswordCheck.Ripple = True
        Me.ShowPasswordCheck.Size = New System.Drawing.Size(127, 30)
        Me.ShowPasswordCheck.TabIndex = 7
        Me.ShowPasswordCheck.Text = "Show password"
        Me.ShowPasswordCheck.UseVisualStyleBackColor = True
        '
        'AdvancedButton
        '
        Me.AdvancedButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.AdvancedButton.AutoSize = True
        Me.AdvancedButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.AdvancedButton.Depth = 0
        Me.AdvancedButton.Icon = Nothing
        Me.AdvancedButton.Location = New System.Drawing.Point(14, 166)
        Me.AdvancedButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.AdvancedButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.AdvancedButton.Name = "btnAdvanced"
        Me.AdvancedButton.Primary = False
        Me.AdvancedButton.Size = New System.Drawing.Size(93, 36)
        Me.AdvancedButton.TabIndex = 12
        Me.AdvancedButton.Text = "Advanced"
        Me.AdvancedButton.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.Depth = 0
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(507, 166)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Primary = False
        Me.btnCancel.Size = New System.Drawing.Size(73, 36)
        Me.btnCancel.TabIndex = 11
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnConfirm
        '
        Me.btnConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirm.AutoSize = True
        Me.btnConfirm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConfirm.Depth = 0
        Me.btnConfirm.Enabled = False
        Me.btnConfirm.Icon = Nothing
        Me.btnConfirm.Location = New System.Drawing.Point(418, 166)
        Me.btnConfirm.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Primary = False
        Me.btnConfirm.Size = New System.Drawing.Size(81, 36)
        Me.btnConfirm.TabIndex = 10
        Me.btnConfirm.Text = "Confirm"
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'frmEnterPass
        '
        Me.AcceptButton = Me.btnConfirm
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 216)
        Me.Controls.Add(Me.AdvancedButton)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.ShowPasswordCheck)
        Me.Controls.Add(Me.PasswordBox)
        Me.Controls.Add(Me.PassLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnterPass"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Enter password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents PasswordBox As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents PassLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ShowPasswordCheck As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents AdvancedButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnConfirm As MaterialSkin.Controls.MaterialFlatButton
End Class
