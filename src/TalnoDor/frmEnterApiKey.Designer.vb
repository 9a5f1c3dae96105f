<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmEnterApiKey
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
        Me.ApiKeyTextBox = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.MaterialLabel1 = New MaterialSkin.Controls.MaterialLabel()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnConfirm = New MaterialSkin.Controls.MaterialFlatButton()
        Me.GetKeyButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.SuspendLayout()
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Depth = 0
        Me.HintLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HintLabel.Location = New System.Drawing.Point(11, 78)
        Me.HintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HintLabel.Name = "lblHint"
        Me.HintLabel.Size = New System.Drawing.Size(259, 19)
        Me.HintLabel.TabIndex = 16
        Me.HintLabel.Text = "Enter your existing Api Key. It might look like this:"
        '
        'ApiKeyTextBox
        '
        Me.ApiKeyTextBox.Depth = 0
        Me.ApiKeyTextBox.Hint = ""
        Me.ApiKeyTextBox.Location = New System.Drawing.Point(129, 112)
        Me.ApiKeyTextBox.MaxLength = 32767
        Me.ApiKeyTextBox.MouseState = MaterialSkin.MouseState.HOVER
        Me.ApiKeyTextBox.Name = "txtAPIKey"
        Me.ApiKeyTextBox.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.ApiKeyTextBox.SelectedText = ""
        Me.ApiKeyTextBox.SelectionLength = 0
        Me.ApiKeyTextBox.SelectionStart = 0
        Me.ApiKeyTextBox.Size = New System.Drawing.Size(403, 23)
        Me.ApiKeyTextBox.TabIndex = 15
        Me.ApiKeyTextBox.TabStop = False
        Me.ApiKeyTextBox.UseSystemPasswordChar = False
        '
        'MaterialLabel1
        '
        Me.MaterialLabel1.AutoSize = True
        Me.MaterialLabel1.Depth = 0
        Me.MaterialLabel1.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel1.Location = New System.Drawing.Point(11, 112)
        Me.MaterialLabel1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel1.Name = "MaterialLabel1"
        Me.MaterialLabel1.Size = New System.Drawing.Size(72, 19)
        Me.MaterialLabel1.TabIndex = 14
        Me.MaterialLabel1.Text = "Api Key:"
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(459, 154)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 18
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'btnConfirm
        '
        Me.btnConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirm.AutoSize = True
        Me.btnConfirm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConfirm.Depth = 0
        Me.btnConfirm.Icon = Nothing
        Me.btnConfirm.Location = New System.Drawing.Point(370, 154)
        Me.btnConfirm.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Primary = False
        Me.btnConfirm.Size = New System.Drawing.Size(81, 36)
        Me.btnConfirm.TabIndex = 17
        Me.btnConfirm.Text = "Confirm"
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'GetKeyButton
        '
        Me.GetKeyButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GetKeyButton.AutoSize = True
        Me.GetKeyButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GetKeyButton.Depth = 0
        Me.GetKeyButton.Icon = Nothing
        Me.GetKeyButton.Location = New System.Drawing.Point(13, 154)
        Me.GetKeyButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.GetKeyButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.GetKeyButton.Name = "MaterialFlatButton1"
        Me.GetKeyButton.Primary = False
        Me.GetKeyButton.Size = New System.Drawing.Size(147, 36)
        Me.GetKeyButton.TabIndex = 19
        Me.GetKeyButton.Text = "Get New Api Key"
        Me.GetKeyButton.UseVisualStyleBackColor = True
        '
        'frmEnterApiKey
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(547, 205)
        Me.Controls.Add(Me.GetKeyButton)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.ApiKeyTextBox)
        Me.Controls.Add(Me.MaterialLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmEnterApiKey"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TalnoDor - Enter Api Key"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents HintLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ApiKeyTextBox As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents MaterialLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend Shadows WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnConfirm As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents GetKeyButton As MaterialSkin.Controls.MaterialFlatButton
End Class
