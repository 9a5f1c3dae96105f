<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSelectSite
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
        Me.UrlRadioButton = New MaterialSkin.Controls.MaterialRadioButton()
        Me.AppRadioButton = New MaterialSkin.Controls.MaterialRadioButton()
        Me.UrlTextField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.UrlLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.AppPathTextField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.AppPathLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.BrowseButton = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.AppArgsTextField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.AppArgsLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'UrlRadioButton
        '
        Me.UrlRadioButton.AutoSize = True
        Me.UrlRadioButton.Checked = True
        Me.UrlRadioButton.Depth = 0
        Me.UrlRadioButton.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.UrlRadioButton.Location = New System.Drawing.Point(12, 81)
        Me.UrlRadioButton.Margin = New System.Windows.Forms.Padding(0)
        Me.UrlRadioButton.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.UrlRadioButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.UrlRadioButton.Name = "rbURL"
        Me.UrlRadioButton.Ripple = True
        Me.UrlRadioButton.Size = New System.Drawing.Size(150, 30)
        Me.UrlRadioButton.TabIndex = 0
        Me.UrlRadioButton.TabStop = True
        Me.UrlRadioButton.Text = "URL / Website"
        Me.UrlRadioButton.UseVisualStyleBackColor = True
        '
        'AppRadioButton
        '
        Me.AppRadioButton.AutoSize = True
        Me.AppRadioButton.Depth = 0
        Me.AppRadioButton.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.AppRadioButton.Location = New System.Drawing.Point(12, 159)
        Me.AppRadioButton.Margin = New System.Windows.Forms.Padding(0)
        Me.AppRadioButton.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.AppRadioButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.AppRadioButton.Name = "rbApp"
        Me.AppRadioButton.Ripple = True
        Me.AppRadioButton.Size = New System.Drawing.Size(114, 30)
        Me.AppRadioButton.TabIndex = 2
        Me.AppRadioButton.Text = "Application"
        Me.AppRadioButton.UseVisualStyleBackColor = True
        '
        'UrlTextField
        '
        Me.UrlTextField.Depth = 0
        Me.UrlTextField.Hint = ""
        Me.UrlTextField.Location = New System.Drawing.Point(104, 123)
        Me.UrlTextField.MaxLength = 32767
        Me.UrlTextField.MouseState = MaterialSkin.MouseState.HOVER
        Me.UrlTextField.Name = "txtURL"
        Me.UrlTextField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.UrlTextField.SelectedText = ""
        Me.UrlTextField.SelectionLength = 0
        Me.UrlTextField.SelectionStart = 0
        Me.UrlTextField.Size = New System.Drawing.Size(406, 23)
        Me.UrlTextField.TabIndex = 1
        Me.UrlTextField.TabStop = False
        Me.UrlTextField.Text = "https://"
        Me.UrlTextField.UseSystemPasswordChar = False
        '
        'UrlLabel
        '
        Me.UrlLabel.AutoSize = True
        Me.UrlLabel.Depth = 0
        Me.UrlLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.UrlLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.UrlLabel.Location = New System.Drawing.Point(8, 123)
        Me.UrlLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.UrlLabel.Name = "MaterialLabel2"
        Me.UrlLabel.Size = New System.Drawing.Size(40, 19)
        Me.UrlLabel.TabIndex = 16
        Me.UrlLabel.Text = "URL:"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(434, 289)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 6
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
        Me.ConfirmButton.Location = New System.Drawing.Point(345, 289)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ConfirmButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Primary = False
        Me.ConfirmButton.Size = New System.Drawing.Size(81, 36)
        Me.ConfirmButton.TabIndex = 5
        Me.ConfirmButton.Text = "Confirm"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'AppPathTextField
        '
        Me.AppPathTextField.Depth = 0
        Me.AppPathTextField.Hint = ""
        Me.AppPathTextField.Location = New System.Drawing.Point(104, 203)
        Me.AppPathTextField.MaxLength = 32767
        Me.AppPathTextField.MouseState = MaterialSkin.MouseState.HOVER
        Me.AppPathTextField.Name = "txtAppPath"
        Me.AppPathTextField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AppPathTextField.SelectedText = ""
        Me.AppPathTextField.SelectionLength = 0
        Me.AppPathTextField.SelectionStart = 0
        Me.AppPathTextField.Size = New System.Drawing.Size(368, 23)
        Me.AppPathTextField.TabIndex = 3
        Me.AppPathTextField.TabStop = False
        Me.AppPathTextField.UseSystemPasswordChar = False
        '
        'AppPathLabel
        '
        Me.AppPathLabel.AutoSize = True
        Me.AppPathLabel.Depth = 0
        Me.AppPathLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.AppPathLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AppPathLabel.Location = New System.Drawing.Point(8, 203)
        Me.AppPathLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.AppPathLabel.Name = "MaterialLabel1"
        Me.AppPathLabel.Size = New System.Drawing.Size(72, 19)
        Me.AppPathLabel.TabIndex = 20
        Me.AppPathLabel.Text = "App Path:"
        '
        'BrowseButton
        '
        Me.BrowseButton.AutoSize = True
        Me.BrowseButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BrowseButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BrowseButton.Depth = 0
        Me.BrowseButton.Icon = Nothing
        Me.BrowseButton.Location = New System.Drawing.Point(478, 195)
        Me.BrowseButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.BrowseButton.Name = "MaterialRaisedButton2"
        Me.BrowseButton.Primary = True
        Me.BrowseButton.Size = New System.Drawing.Size(32, 36)
        Me.BrowseButton.TabIndex = 29
        Me.BrowseButton.Text = "..."
        Me.BrowseButton.UseVisualStyleBackColor = True
        '
        'AppArgsTextField
        '
        Me.AppArgsTextField.Depth = 0
        Me.AppArgsTextField.Hint = ""
        Me.AppArgsTextField.Location = New System.Drawing.Point(104, 240)
        Me.AppArgsTextField.MaxLength = 32767
        Me.AppArgsTextField.MouseState = MaterialSkin.MouseState.HOVER
        Me.AppArgsTextField.Name = "txtAppArgs"
        Me.AppArgsTextField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.AppArgsTextField.SelectedText = ""
        Me.AppArgsTextField.SelectionLength = 0
        Me.AppArgsTextField.SelectionStart = 0
        Me.AppArgsTextField.Size = New System.Drawing.Size(368, 23)
        Me.AppArgsTextField.TabIndex = 4
        Me.AppArgsTextField.TabStop = False
        Me.AppArgsTextField.UseSystemPasswordChar = False
        '
        'AppArgsLabel
        '
        Me.AppArgsLabel.AutoSize = True
        Me.AppArgsLabel.Depth = 0
        Me.AppArgsLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.AppArgsLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.AppArgsLabel.Location = New System.Drawing.Point(8, 240)
        Me.AppArgsLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.AppArgsLabel.Name = "MaterialLabel3"
        Me.AppArgsLabel.Size = New System.Drawing.Size(82, 19)
        Me.AppArgsLabel.TabIndex = 31
        Me.AppArgsLabel.Text = "Arguments:"
        '
        'frmSelectSite
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 340)
        Me.Controls.Add(Me.AppArgsTextField)
        Me.Controls.Add(Me.AppArgsLabel)
        Me.Controls.Add(Me.BrowseButton)
        Me.Controls.Add(Me.AppPathTextField)
        Me.Controls.Add(Me.AppPathLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.UrlTextField)
        Me.Controls.Add(Me.UrlLabel)
        Me.Controls.Add(Me.AppRadioButton)
        Me.Controls.Add(Me.UrlRadioButton)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSelectSite"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Shortcut"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents UrlRadioButton As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents AppRadioButton As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents UrlTextField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents UrlLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents AppPathTextField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents AppPathLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents BrowseButton As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents AppArgsTextField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents AppArgsLabel As MaterialSkin.Controls.MaterialLabel
End Class
