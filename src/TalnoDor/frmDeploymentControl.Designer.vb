<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDeploymentControl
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
        Me.TitleLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.TitleDivider = New MaterialSkin.Controls.MaterialDivider()
        Me.MyPasswordsLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.ViewPassButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.DeployPasswordButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.HeaderLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SecondTitleLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SecondDivider = New MaterialSkin.Controls.MaterialDivider()
        Me.ResetButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblResetHint = New MaterialSkin.Controls.MaterialLabel()
        Me.ThirdTitleLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.ThirdDivider = New MaterialSkin.Controls.MaterialDivider()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.AutoSize = True
        Me.TitleLabel.Depth = 0
        Me.TitleLabel.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(8, 82)
        Me.TitleLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.TitleLabel.Name = "lblTitle1"
        Me.TitleLabel.Size = New System.Drawing.Size(146, 19)
        Me.TitleLabel.TabIndex = 11
        Me.TitleLabel.Text = "Advanced Sharing"
        '
        'TitleDivider
        '
        Me.TitleDivider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TitleDivider.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleDivider.Depth = 0
        Me.TitleDivider.Location = New System.Drawing.Point(0, 107)
        Me.TitleDivider.MouseState = MaterialSkin.MouseState.HOVER
        Me.TitleDivider.Name = "MaterialDivider1"
        Me.TitleDivider.Size = New System.Drawing.Size(662, 10)
        Me.TitleDivider.TabIndex = 10
        Me.TitleDivider.Text = "MaterialDivider1"
        '
        'MyPasswordsLabel
        '
        Me.MyPasswordsLabel.AutoSize = True
        Me.MyPasswordsLabel.Depth = 0
        Me.MyPasswordsLabel.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.MyPasswordsLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MyPasswordsLabel.Location = New System.Drawing.Point(12, 132)
        Me.MyPasswordsLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.MyPasswordsLabel.Name = "lblMyPasswords"
        Me.MyPasswordsLabel.Size = New System.Drawing.Size(348, 19)
        Me.MyPasswordsLabel.TabIndex = 32
        Me.MyPasswordsLabel.Text = "You have 0 uploaded passwords available to download"
        '
        'ViewPassButton
        '
        Me.ViewPassButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewPassButton.AutoSize = True
        Me.ViewPassButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ViewPassButton.Depth = 0
        Me.ViewPassButton.Icon = Nothing
        Me.ViewPassButton.Location = New System.Drawing.Point(541, 124)
        Me.ViewPassButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ViewPassButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ViewPassButton.Name = "btnViewPass"
        Me.ViewPassButton.Primary = False
        Me.ViewPassButton.Size = New System.Drawing.Size(120, 36)
        Me.ViewPassButton.TabIndex = 33
        Me.ViewPassButton.Text = "View All"
        Me.ViewPassButton.UseVisualStyleBackColor = True
        '
        'DeployPasswordButton
        '
        Me.DeployPasswordButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeployPasswordButton.AutoSize = True
        Me.DeployPasswordButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.DeployPasswordButton.Depth = 0
        Me.DeployPasswordButton.Icon = Nothing
        Me.DeployPasswordButton.Location = New System.Drawing.Point(521, 210)
        Me.DeployPasswordButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.DeployPasswordButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.DeployPasswordButton.Name = "MaterialFlatButton1"
        Me.DeployPasswordButton.Primary = False
        Me.DeployPasswordButton.Size = New System.Drawing.Size(141, 36)
        Me.DeployPasswordButton.TabIndex = 37
        Me.DeployPasswordButton.Text = "Manage Profile"
        Me.DeployPasswordButton.UseVisualStyleBackColor = True
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Depth = 0
        Me.HeaderLabel.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.HeaderLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HeaderLabel.Location = New System.Drawing.Point(12, 216)
        Me.HeaderLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HeaderLabel.Name = "MaterialLabel1"
        Me.HeaderLabel.Size = New System.Drawing.Size(282, 19)
        Me.HeaderLabel.TabIndex = 36
        Me.HeaderLabel.Text = "Want better security? Change your deployment pass!"
        '
        'SecondTitleLabel
        '
        Me.SecondTitleLabel.AutoSize = True
        Me.SecondTitleLabel.Depth = 0
        Me.SecondTitleLabel.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.SecondTitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SecondTitleLabel.Location = New System.Drawing.Point(8, 166)
        Me.SecondTitleLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.SecondTitleLabel.Name = "lblTitle2"
        Me.SecondTitleLabel.Size = New System.Drawing.Size(116, 19)
        Me.SecondTitleLabel.TabIndex = 35
        Me.SecondTitleLabel.Text = "Manage Profile"
        '
        'SecondDivider
        '
        Me.SecondDivider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SecondDivider.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.SecondDivider.Depth = 0
        Me.SecondDivider.Location = New System.Drawing.Point(0, 191)
        Me.SecondDivider.MouseState = MaterialSkin.MouseState.HOVER
        Me.SecondDivider.Name = "MaterialDivider2"
        Me.SecondDivider.Size = New System.Drawing.Size(662, 10)
        Me.SecondDivider.TabIndex = 34
        Me.SecondDivider.Text = "MaterialDivider2"
        '
        'ResetButton
        '
        Me.ResetButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ResetButton.AutoSize = True
        Me.ResetButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ResetButton.Depth = 0
        Me.ResetButton.Icon = Nothing
        Me.ResetButton.Location = New System.Drawing.Point(521, 299)
        Me.ResetButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ResetButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ResetButton.Name = "btnReset"
        Me.ResetButton.Primary = False
        Me.ResetButton.Size = New System.Drawing.Size(139, 36)
        Me.ResetButton.TabIndex = 41
        Me.ResetButton.Text = "Reset Settings"
        Me.ResetButton.UseVisualStyleBackColor = True
        '
        'lblResetHint
        '
        Me.lblResetHint.AutoSize = True
        Me.lblResetHint.Depth = 0
        Me.lblResetHint.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.lblResetHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblResetHint.Location = New System.Drawing.Point(12, 305)
        Me.lblResetHint.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblResetHint.Name = "lblResetHint"
        Me.lblResetHint.Size = New System.Drawing.Size(427, 19)
        Me.lblResetHint.TabIndex = 40
        Me.lblResetHint.Text = "You need to sync your local Telbeza with the online server to undo this"
        '
        'ThirdTitleLabel
        '
        Me.ThirdTitleLabel.AutoSize = True
        Me.ThirdTitleLabel.Depth = 0
        Me.ThirdTitleLabel.Font = New System.Drawing.Font("Roboto Medium", 11.0!)
        Me.ThirdTitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ThirdTitleLabel.Location = New System.Drawing.Point(8, 255)
        Me.ThirdTitleLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.ThirdTitleLabel.Name = "lblTitle3"
        Me.ThirdTitleLabel.Size = New System.Drawing.Size(193, 19)
        Me.ThirdTitleLabel.TabIndex = 39
        Me.ThirdTitleLabel.Text = "Reset Local Account Data"
        '
        'ThirdDivider
        '
        Me.ThirdDivider.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ThirdDivider.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ThirdDivider.Depth = 0
        Me.ThirdDivider.Location = New System.Drawing.Point(0, 280)
        Me.ThirdDivider.MouseState = MaterialSkin.MouseState.HOVER
        Me.ThirdDivider.Name = "MaterialDivider3"
        Me.ThirdDivider.Size = New System.Drawing.Size(662, 10)
        Me.ThirdDivider.TabIndex = 38
        Me.ThirdDivider.Text = "MaterialDivider3"
        '
        'frmDeploymentControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(674, 358)
        Me.Controls.Add(Me.ResetButton)
        Me.Controls.Add(Me.lblResetHint)
        Me.Controls.Add(Me.ThirdTitleLabel)
        Me.Controls.Add(Me.ThirdDivider)
        Me.Controls.Add(Me.DeployPasswordButton)
        Me.Controls.Add(Me.HeaderLabel)
        Me.Controls.Add(Me.SecondTitleLabel)
        Me.Controls.Add(Me.SecondDivider)
        Me.Controls.Add(Me.ViewPassButton)
        Me.Controls.Add(Me.MyPasswordsLabel)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.TitleDivider)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmDeploymentControl"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Online Deployment Account Management Console"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub


    Friend WithEvents TitleLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TitleDivider As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents MyPasswordsLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ViewPassButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents DeployPasswordButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents HeaderLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents SecondTitleLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents SecondDivider As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents ResetButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblResetHint As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ThirdTitleLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ThirdDivider As MaterialSkin.Controls.MaterialDivider
End Class
