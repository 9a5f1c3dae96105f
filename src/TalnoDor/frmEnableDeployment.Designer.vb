<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnableDeployment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmEnableDeployment))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.InfoLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.TitleLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.ConfirmPassField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.ConfirmLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.PassField = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.PassLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.HintLabel = New MaterialSkin.Controls.MaterialLabel()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(My.Resources.AppLogo, System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 76)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(120, 120)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'InfoLabel
        '
        Me.InfoLabel.Depth = 0
        Me.InfoLabel.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.InfoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoLabel.Location = New System.Drawing.Point(144, 76)
        Me.InfoLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.InfoLabel.Name = "lblInfo"
        Me.InfoLabel.Size = New System.Drawing.Size(442, 120)
        Me.InfoLabel.TabIndex = 21
        Me.InfoLabel.Text = resources.GetString("lblInfo.Text")
        Me.InfoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TitleLabel
        '
        Me.TitleLabel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TitleLabel.Depth = 0
        Me.TitleLabel.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(8, 209)
        Me.TitleLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.TitleLabel.Name = "lblTitle"
        Me.TitleLabel.Size = New System.Drawing.Size(578, 43)
        Me.TitleLabel.TabIndex = 23
        Me.TitleLabel.Text = "  Click here for more info"
        Me.TitleLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(8, 252)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = "MaterialLabel2"
        Me.MaterialLabel2.Size = New System.Drawing.Size(578, 193)
        Me.MaterialLabel2.TabIndex = 24
        Me.MaterialLabel2.Text = resources.GetString("MaterialLabel2.Text")
        Me.MaterialLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ConfirmPassField
        '
        Me.ConfirmPassField.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ConfirmPassField.Depth = 0
        Me.ConfirmPassField.Hint = ""
        Me.ConfirmPassField.Location = New System.Drawing.Point(150, 511)
        Me.ConfirmPassField.MaxLength = 32767
        Me.ConfirmPassField.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmPassField.Name = "txtPassConfirm"
        Me.ConfirmPassField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ConfirmPassField.SelectedText = ""
        Me.ConfirmPassField.SelectionLength = 0
        Me.ConfirmPassField.SelectionStart = 0
        Me.ConfirmPassField.Size = New System.Drawing.Size(436, 23)
        Me.ConfirmPassField.TabIndex = 28
        Me.ConfirmPassField.TabStop = False
        Me.ConfirmPassField.UseSystemPasswordChar = False
        '
        'ConfirmLabel
        '
        Me.ConfirmLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ConfirmLabel.AutoSize = True
        Me.ConfirmLabel.Depth = 0
        Me.ConfirmLabel.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.ConfirmLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.ConfirmLabel.Location = New System.Drawing.Point(8, 513)
        Me.ConfirmLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmLabel.Name = "MaterialLabel3"
        Me.ConfirmLabel.Size = New System.Drawing.Size(136, 19)
        Me.ConfirmLabel.TabIndex = 27
        Me.ConfirmLabel.Text = "Confirm Password * "
        '
        'PassField
        '
        Me.PassField.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PassField.Depth = 0
        Me.PassField.Hint = ""
        Me.PassField.Location = New System.Drawing.Point(150, 477)
        Me.PassField.MaxLength = 32767
        Me.PassField.MouseState = MaterialSkin.MouseState.HOVER
        Me.PassField.Name = "txtPass"
        Me.PassField.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.PassField.SelectedText = ""
        Me.PassField.SelectionLength = 0
        Me.PassField.SelectionStart = 0
        Me.PassField.Size = New System.Drawing.Size(436, 23)
        Me.PassField.TabIndex = 26
        Me.PassField.TabStop = False
        Me.PassField.UseSystemPasswordChar = False
        '
        'PassLabel
        '
        Me.PassLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.PassLabel.AutoSize = True
        Me.PassLabel.Depth = 0
        Me.PassLabel.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.PassLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PassLabel.Location = New System.Drawing.Point(8, 478)
        Me.PassLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.PassLabel.Name = "MaterialLabel4"
        Me.PassLabel.Size = New System.Drawing.Size(129, 19)
        Me.PassLabel.TabIndex = 25
        Me.PassLabel.Text = "Online Password *"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(512, 560)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 30
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.AutoSize = True
        Me.ConfirmButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ConfirmButton.Depth = 0
        Me.ConfirmButton.Enabled = False
        Me.ConfirmButton.Icon = Nothing
        Me.ConfirmButton.Location = New System.Drawing.Point(416, 560)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ConfirmButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Primary = False
        Me.ConfirmButton.Size = New System.Drawing.Size(88, 36)
        Me.ConfirmButton.TabIndex = 29
        Me.ConfirmButton.Text = "Confirm"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Depth = 0
        Me.HintLabel.Font = New System.Drawing.Font("Segoe UI", 11.0!)
        Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HintLabel.Location = New System.Drawing.Point(12, 568)
        Me.HintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HintLabel.Name = "lblHint"
        Me.HintLabel.Size = New System.Drawing.Size(0, 19)
        Me.HintLabel.TabIndex = 31
        '
        'frmEnableDeployment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(598, 611)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.ConfirmPassField)
        Me.Controls.Add(Me.ConfirmLabel)
        Me.Controls.Add(Me.PassField)
        Me.Controls.Add(Me.PassLabel)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.Controls.Add(Me.TitleLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.InfoLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnableDeployment"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = " Enable Online Sync"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents InfoLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TitleLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ConfirmPassField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents ConfirmLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents PassField As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents PassLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents HintLabel As MaterialSkin.Controls.MaterialLabel
End Class
