<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdvancedEncryptionParams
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
        Me.MaterialLabel1 = New MaterialSkin.Controls.MaterialLabel()
        Me.IvTextBox = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.SaltTextBox = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.SaltLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.IterationsTextBox = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.IterationsLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialFlatButton3 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.OkButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.StatusLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'MaterialLabel1
        '
        Me.MaterialLabel1.AutoSize = True
        Me.MaterialLabel1.Depth = 0
        Me.MaterialLabel1.Font = New System.Drawing.Font(Global.Microsoft.VisualBasic.ChrW(77) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(116) & Global.Microsoft.VisualBasic.ChrW(101) & Global.Microsoft.VisualBasic.ChrW(114) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(108) & Global.Microsoft.VisualBasic.ChrW(32) & Global.Microsoft.VisualBasic.ChrW(83) & Global.Microsoft.VisualBasic.ChrW(107) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(110) & Global.Microsoft.VisualBasic.ChrW(68), 11.0!)
        Me.MaterialLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel1.Location = New System.Drawing.Point(12, 81)
        Me.MaterialLabel1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel1.Name = "MaterialLabel1"
        Me.MaterialLabel1.Size = New System.Drawing.Size(141, 19)
        Me.MaterialLabel1.TabIndex = 0
        Me.MaterialLabel1.Text = "IV (fixed length, binary):"
        '
        'IvTextBox
        '
        Me.IvTextBox.Depth = 0
        Me.IvTextBox.Hint = ""
        Me.IvTextBox.Location = New System.Drawing.Point(159, 80)
        Me.IvTextBox.MaxLength = 32767
        Me.IvTextBox.MouseState = MaterialSkin.MouseState.HOVER
        Me.IvTextBox.Name = "txtIV"
        Me.IvTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IvTextBox.SelectedText = ""
        Me.IvTextBox.SelectionLength = 0
        Me.IvTextBox.SelectionStart = 0
        Me.IvTextBox.Size = New System.Drawing.Size(396, 23)
        Me.IvTextBox.TabIndex = 1
        Me.IvTextBox.TabStop = False
        Me.IvTextBox.UseSystemPasswordChar = False
        '
        'SaltTextBox
        '
        Me.SaltTextBox.Depth = 0
        Me.SaltTextBox.Hint = ""
        Me.SaltTextBox.Location = New System.Drawing.Point(159, 113)
        Me.SaltTextBox.MaxLength = 32767
        Me.SaltTextBox.MouseState = MaterialSkin.MouseState.HOVER
        Me.SaltTextBox.Name = "txtSalt"
        Me.SaltTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.SaltTextBox.SelectedText = ""
        Me.SaltTextBox.SelectionLength = 0
        Me.SaltTextBox.SelectionStart = 0
        Me.SaltTextBox.Size = New System.Drawing.Size(396, 23)
        Me.SaltTextBox.TabIndex = 3
        Me.SaltTextBox.TabStop = False
        Me.SaltTextBox.UseSystemPasswordChar = False
        '
        'SaltLabel
        '
        Me.SaltLabel.AutoSize = True
        Me.SaltLabel.Depth = 0
        Me.SaltLabel.Font = New System.Drawing.Font(Global.Microsoft.VisualBasic.ChrW(77) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(116) & Global.Microsoft.VisualBasic.ChrW(101) & Global.Microsoft.VisualBasic.ChrW(114) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(108) & Global.Microsoft.VisualBasic.ChrW(32) & Global.Microsoft.VisualBasic.ChrW(83) & Global.Microsoft.VisualBasic.ChrW(107) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(110) & Global.Microsoft.VisualBasic.ChrW(68), 11.0!)
        Me.SaltLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SaltLabel.Location = New System.Drawing.Point(12, 114)
        Me.SaltLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.SaltLabel.Name = "MaterialLabel2"
        Me.SaltLabel.Size = New System.Drawing.Size(39, 19)
        Me.SaltLabel.TabIndex = 2
        Me.SaltLabel.Text = "Salt:"
        '
        'IterationsTextBox
        '
        Me.IterationsTextBox.Depth = 0
        Me.IterationsTextBox.Hint = ""
        Me.IterationsTextBox.Location = New System.Drawing.Point(159, 148)
        Me.IterationsTextBox.MaxLength = 32767
        Me.IterationsTextBox.MouseState = MaterialSkin.MouseState.HOVER
        Me.IterationsTextBox.Name = "txtIterations"
        Me.IterationsTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.IterationsTextBox.SelectedText = ""
        Me.IterationsTextBox.SelectionLength = 0
        Me.IterationsTextBox.SelectionStart = 0
        Me.IterationsTextBox.Size = New System.Drawing.Size(396, 23)
        Me.IterationsTextBox.TabIndex = 5
        Me.IterationsTextBox.TabStop = False
        Me.IterationsTextBox.Text = "1000"
        Me.IterationsTextBox.UseSystemPasswordChar = False
        '
        'IterationsLabel
        '
        Me.IterationsLabel.AutoSize = True
        Me.IterationsLabel.Depth = 0
        Me.IterationsLabel.Font = New System.Drawing.Font(Global.Microsoft.VisualBasic.ChrW(77) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(116) & Global.Microsoft.VisualBasic.ChrW(101) & Global.Microsoft.VisualBasic.ChrW(114) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(108) & Global.Microsoft.VisualBasic.ChrW(32) & Global.Microsoft.VisualBasic.ChrW(83) & Global.Microsoft.VisualBasic.ChrW(107) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(110) & Global.Microsoft.VisualBasic.ChrW(68), 11.0!)
        Me.IterationsLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.IterationsLabel.Location = New System.Drawing.Point(12, 149)
        Me.IterationsLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.IterationsLabel.Name = "MaterialLabel3"
        Me.IterationsLabel.Size = New System.Drawing.Size(77, 19)
        Me.IterationsLabel.TabIndex = 4
        Me.IterationsLabel.Text = "Iterations:"
        '
        'MaterialFlatButton3
        '
        Me.MaterialFlatButton3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaterialFlatButton3.AutoSize = True
        Me.MaterialFlatButton3.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MaterialFlatButton3.Depth = 0
        Me.MaterialFlatButton3.Icon = Nothing
        Me.MaterialFlatButton3.Location = New System.Drawing.Point(482, 191)
        Me.MaterialFlatButton3.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.MaterialFlatButton3.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialFlatButton3.Name = "MaterialFlatButton3"
        Me.MaterialFlatButton3.Primary = False
        Me.MaterialFlatButton3.Size = New System.Drawing.Size(73, 36)
        Me.MaterialFlatButton3.TabIndex = 10
        Me.MaterialFlatButton3.Text = "Exit"
        Me.MaterialFlatButton3.UseVisualStyleBackColor = True
        '
        'OkButton
        '
        Me.OkButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OkButton.AutoSize = True
        Me.OkButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.OkButton.Depth = 0
        Me.OkButton.Icon = Nothing
        Me.OkButton.Location = New System.Drawing.Point(393, 191)
        Me.OkButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.OkButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.OkButton.Name = "MaterialFlatButton2"
        Me.OkButton.Primary = False
        Me.OkButton.Size = New System.Drawing.Size(81, 36)
        Me.OkButton.TabIndex = 9
        Me.OkButton.Text = "Apply"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'StatusLabel
        '
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.Depth = 0
        Me.StatusLabel.Font = New System.Drawing.Font(Global.Microsoft.VisualBasic.ChrW(77) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(116) & Global.Microsoft.VisualBasic.ChrW(101) & Global.Microsoft.VisualBasic.ChrW(114) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(97) & Global.Microsoft.VisualBasic.ChrW(108) & Global.Microsoft.VisualBasic.ChrW(32) & Global.Microsoft.VisualBasic.ChrW(83) & Global.Microsoft.VisualBasic.ChrW(107) & Global.Microsoft.VisualBasic.ChrW(105) & Global.Microsoft.VisualBasic.ChrW(110) & Global.Microsoft.VisualBasic.ChrW(68), 11.0!)
        Me.StatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.StatusLabel.Location = New System.Drawing.Point(12, 199)
        Me.StatusLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.StatusLabel.Name = "lbStatus"
        Me.StatusLabel.Size = New System.Drawing.Size(0, 19)
        Me.StatusLabel.TabIndex = 11
        '
        'frmAdvancedEncryptionParams
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(567, 242)
        Me.Controls.Add(Me.StatusLabel)
        Me.Controls.Add(Me.MaterialFlatButton3)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.IterationsTextBox)
        Me.Controls.Add(Me.IterationsLabel)
        Me.Controls.Add(Me.SaltTextBox)
        Me.Controls.Add(Me.SaltLabel)
        Me.Controls.Add(Me.IvTextBox)
        Me.Controls.Add(Me.MaterialLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAdvancedEncryptionParams"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Encryption Parameters"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MaterialLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents IvTextBox As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents SaltTextBox As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents SaltLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents IterationsTextBox As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents IterationsLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton3 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents OkButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents StatusLabel As MaterialSkin.Controls.MaterialLabel
End Class
