<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImportPlugin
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmImportPlugin))
        Me.TitleLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.LogoBox = New System.Windows.Forms.PictureBox()
        Me.ImportCheckBox = New MaterialSkin.Controls.MaterialCheckBox()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.HintLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.WarningLabel = New MaterialSkin.Controls.MaterialLabel()
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TitleLabel
        '
        Me.TitleLabel.Depth = 0
        Me.TitleLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.TitleLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.TitleLabel.Location = New System.Drawing.Point(117, 122)
        Me.TitleLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.TitleLabel.Name = "MaterialLabel1"
        Me.TitleLabel.Size = New System.Drawing.Size(472, 276)
        Me.TitleLabel.TabIndex = 21
        Me.TitleLabel.Text = resources.GetString("MaterialLabel1.Text")
        '
        'LogoBox
        '
        Me.LogoBox.BackColor = System.Drawing.Color.Transparent
        Me.LogoBox.Image = My.Resources.icon_xp_os__edge_20785
        Me.LogoBox.Location = New System.Drawing.Point(11, 74)
        Me.LogoBox.Name = "PictureBox1"
        Me.LogoBox.Size = New System.Drawing.Size(100, 100)
        Me.LogoBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoBox.TabIndex = 22
        Me.LogoBox.TabStop = False
        '
        'ImportCheckBox
        '
        Me.ImportCheckBox.AutoSize = True
        Me.ImportCheckBox.Depth = 0
        Me.ImportCheckBox.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.ImportCheckBox.Location = New System.Drawing.Point(117, 401)
        Me.ImportCheckBox.Margin = New System.Windows.Forms.Padding(0)
        Me.ImportCheckBox.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.ImportCheckBox.MouseState = MaterialSkin.MouseState.HOVER
        Me.ImportCheckBox.Name = "MaterialCheckBox1"
        Me.ImportCheckBox.Ripple = True
        Me.ImportCheckBox.Size = New System.Drawing.Size(383, 30)
        Me.ImportCheckBox.TabIndex = 27
        Me.ImportCheckBox.Text = "I acknowledge that an MSI will be downloaded from Telbeza.example"
        Me.ImportCheckBox.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(516, 447)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 29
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
        Me.ConfirmButton.Location = New System.Drawing.Point(420, 447)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ConfirmButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Primary = False
        Me.ConfirmButton.Size = New System.Drawing.Size(88, 36)
        Me.ConfirmButton.TabIndex = 28
        Me.ConfirmButton.Text = "Download"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'HintLabel
        '
        Me.HintLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Depth = 0
        Me.HintLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HintLabel.Location = New System.Drawing.Point(12, 455)
        Me.HintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HintLabel.Name = "lblHint"
        Me.HintLabel.Size = New System.Drawing.Size(0, 19)
        Me.HintLabel.TabIndex = 30
        '
        'WarningLabel
        '
        Me.WarningLabel.Depth = 0
        Me.WarningLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.WarningLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.WarningLabel.Location = New System.Drawing.Point(118, 74)
        Me.WarningLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.WarningLabel.Name = "MaterialLabel2"
        Me.WarningLabel.Size = New System.Drawing.Size(472, 48)
        Me.WarningLabel.TabIndex = 31
        Me.WarningLabel.Text = "Some of our users have expressed the desire to be able to send their articles in " &
    "various ways. Here is your answer... Our very own send plugin! Triggered right f" &
    "rom the entry window. "
        '
        'frmImportPlugin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(602, 498)
        Me.Controls.Add(Me.WarningLabel)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.ImportCheckBox)
        Me.Controls.Add(Me.LogoBox)
        Me.Controls.Add(Me.TitleLabel)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmImportPlugin"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Send Article Plugin"
        CType(Me.LogoBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TitleLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LogoBox As PictureBox
    Friend WithEvents ImportCheckBox As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents HintLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents WarningLabel As MaterialSkin.Controls.MaterialLabel
End Class
