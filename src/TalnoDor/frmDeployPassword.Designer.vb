<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeployPassword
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
        Me.TitleLabel1 = New MaterialSkin.Controls.MaterialLabel()
        Me.Divider1 = New MaterialSkin.Controls.MaterialDivider()
        Me.RecipientTextBox = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.ValidationLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.ValidateButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.EditButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.TitleLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.Divider2 = New MaterialSkin.Controls.MaterialDivider()
        Me.EditHintLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.DeployStatusLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.DeployButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.TitleLabel3 = New MaterialSkin.Controls.MaterialLabel()
        Me.Divider3 = New MaterialSkin.Controls.MaterialDivider()
        Me.SuspendLayout()
        '
        'TitleLabel1
        '
        Me.TitleLabel1.AutoSize = True
        Me.TitleLabel1.Depth = 0
        Me.TitleLabel1.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.TitleLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleLabel1.Location = New System.Drawing.Point(7, 79)
        Me.TitleLabel1.MouseState = MaterialSkin.MouseState.HOVER
        Me.TitleLabel1.Name = "lblTitle1"
        Me.TitleLabel1.Size = New System.Drawing.Size(153, 19)
        Me.TitleLabel1.TabIndex = 13
        Me.TitleLabel1.Text = "Share Needle Length"
        '
        'Divider1
        '
        Me.Divider1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Divider1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Divider1.Depth = 0
        Me.Divider1.Location = New System.Drawing.Point(-1, 104)
        Me.Divider1.MouseState = MaterialSkin.MouseState.HOVER
        Me.Divider1.Name = "MaterialDivider1"
        Me.Divider1.Size = New System.Drawing.Size(663, 10)
        Me.Divider1.TabIndex = 12
        Me.Divider1.Text = "MaterialDivider1"
        '
        'RecipientTextBox
        '
        Me.RecipientTextBox.Depth = 0
        Me.RecipientTextBox.Hint = ""
        Me.RecipientTextBox.Location = New System.Drawing.Point(144, 130)
        Me.RecipientTextBox.MaxLength = 32767
        Me.RecipientTextBox.MouseState = MaterialSkin.MouseState.HOVER
        Me.RecipientTextBox.Name = "txtRecipient"
        Me.RecipientTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.RecipientTextBox.SelectedText = ""
        Me.RecipientTextBox.SelectionLength = 0
        Me.RecipientTextBox.SelectionStart = 0
        Me.RecipientTextBox.Size = New System.Drawing.Size(426, 23)
        Me.RecipientTextBox.TabIndex = 0
        Me.RecipientTextBox.TabStop = False
        Me.RecipientTextBox.UseSystemPasswordChar = False
        '
        'ValidationLabel
        '
        Me.ValidationLabel.AutoSize = True
        Me.ValidationLabel.Depth = 0
        Me.ValidationLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.ValidationLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ValidationLabel.Location = New System.Drawing.Point(7, 130)
        Me.ValidationLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.ValidationLabel.Name = "lblValidation"
        Me.ValidationLabel.Size = New System.Drawing.Size(131, 19)
        Me.ValidationLabel.TabIndex = 14
        Me.ValidationLabel.Text = "Password String:"
        '
        'ValidateButton
        '
        Me.ValidateButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ValidateButton.AutoSize = True
        Me.ValidateButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ValidateButton.Depth = 0
        Me.ValidateButton.Icon = Nothing
        Me.ValidateButton.Location = New System.Drawing.Point(577, 122)
        Me.ValidateButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ValidateButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ValidateButton.Name = "btnValidate"
        Me.ValidateButton.Primary = False
        Me.ValidateButton.Size = New System.Drawing.Size(84, 36)
        Me.ValidateButton.TabIndex = 1
        Me.ValidateButton.Text = "Validate"
        Me.ValidateButton.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditButton.AutoSize = True
        Me.EditButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.EditButton.Depth = 0
        Me.EditButton.Enabled = False
        Me.EditButton.Icon = Nothing
        Me.EditButton.Location = New System.Drawing.Point(519, 215)
        Me.EditButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.EditButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.EditButton.Name = "btnEdit"
        Me.EditButton.Primary = False
        Me.EditButton.Size = New System.Drawing.Size(142, 36)
        Me.EditButton.TabIndex = 2
        Me.EditButton.Text = "Edit Password"
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'TitleLabel2
        '
        Me.TitleLabel2.AutoSize = True
        Me.TitleLabel2.Depth = 0
        Me.TitleLabel2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.TitleLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleLabel2.Location = New System.Drawing.Point(7, 172)
        Me.TitleLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.TitleLabel2.Name = "lblTitle2"
        Me.TitleLabel2.Size = New System.Drawing.Size(204, 19)
        Me.TitleLabel2.TabIndex = 36
        Me.TitleLabel2.Text = "Edit Password Information"
        '
        'Divider2
        '
        Me.Divider2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Divider2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Divider2.Depth = 0
        Me.Divider2.Location = New System.Drawing.Point(-1, 197)
        Me.Divider2.MouseState = MaterialSkin.MouseState.HOVER
        Me.Divider2.Name = "MaterialDivider2"
        Me.Divider2.Size = New System.Drawing.Size(663, 10)
        Me.Divider2.TabIndex = 35
        Me.Divider2.Text = "MaterialDivider2"
        '
        'EditHintLabel
        '
        Me.EditHintLabel.AutoSize = True
        Me.EditHintLabel.Depth = 0
        Me.EditHintLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.EditHintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.EditHintLabel.Location = New System.Drawing.Point(7, 223)
        Me.EditHintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.EditHintLabel.Name = "lblEditHint"
        Me.EditHintLabel.Size = New System.Drawing.Size(416, 19)
        Me.EditHintLabel.TabIndex = 40
        Me.EditHintLabel.Text = "Validated password string must be entered before editing password information."
        '
        'DeployStatusLabel
        '
        Me.DeployStatusLabel.AutoSize = True
        Me.DeployStatusLabel.Depth = 0
        Me.DeployStatusLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.DeployStatusLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DeployStatusLabel.Location = New System.Drawing.Point(7, 312)
        Me.DeployStatusLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.DeployStatusLabel.Name = "lblDeployStatus"
        Me.DeployStatusLabel.Size = New System.Drawing.Size(270, 19)
        Me.DeployStatusLabel.TabIndex = 44
        Me.DeployStatusLabel.Text = "Click the button to the right to deploy."
        '
        'DeployButton
        '
        Me.DeployButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeployButton.AutoSize = True
        Me.DeployButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DeployButton.Depth = 0
        Me.DeployButton.Enabled = False
        Me.DeployButton.Icon = Nothing
        Me.DeployButton.Location = New System.Drawing.Point(498, 304)
        Me.DeployButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.DeployButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.DeployButton.Name = "btnDeploy"
        Me.DeployButton.Primary = False
        Me.DeployButton.Size = New System.Drawing.Size(164, 36)
        Me.DeployButton.TabIndex = 3
        Me.DeployButton.Text = "Deploy Password"
        Me.DeployButton.UseVisualStyleBackColor = True
        '
        'TitleLabel3
        '
        Me.TitleLabel3.AutoSize = True
        Me.TitleLabel3.Depth = 0
        Me.TitleLabel3.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.TitleLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleLabel3.Location = New System.Drawing.Point(7, 261)
        Me.TitleLabel3.MouseState = MaterialSkin.MouseState.HOVER
        Me.TitleLabel3.Name = "lblTitle3"
        Me.TitleLabel3.Size = New System.Drawing.Size(298, 19)
        Me.TitleLabel3.TabIndex = 42
        Me.TitleLabel3.Text = "Deploy Validated Password to Server"
        '
        'Divider3
        '
        Me.Divider3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Divider3.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Divider3.Depth = 0
        Me.Divider3.Location = New System.Drawing.Point(-1, 286)
        Me.Divider3.MouseState = MaterialSkin.MouseState.HOVER
        Me.Divider3.Name = "MaterialDivider3"
        Me.Divider3.Size = New System.Drawing.Size(663, 10)
        Me.Divider3.TabIndex = 41
        Me.Divider3.Text = "MaterialDivider3"
        '
        'frmDeployPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 358)
        Me.Controls.Add(Me.DeployStatusLabel)
        Me.Controls.Add(Me.DeployButton)
        Me.Controls.Add(Me.TitleLabel3)
        Me.Controls.Add(Me.Divider3)
        Me.Controls.Add(Me.EditHintLabel)
        Me.Controls.Add(Me.EditButton)
        Me.Controls.Add(Me.TitleLabel2)
        Me.Controls.Add(Me.Divider2)
        Me.Controls.Add(Me.ValidateButton)
        Me.Controls.Add(Me.RecipientTextBox)
        Me.Controls.Add(Me.ValidationLabel)
        Me.Controls.Add(Me.TitleLabel1)
        Me.Controls.Add(Me.Divider1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeployPassword"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Share Password Information"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TitleLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents Divider1 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents RecipientTextBox As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents ValidationLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ValidateButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents EditButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents TitleLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents Divider2 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents EditHintLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents DeployStatusLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents DeployButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents TitleLabel3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents Divider3 As MaterialSkin.Controls.MaterialDivider
End Class
