<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPremiumCodeActivation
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
        Me.txtPremiumCode = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.btnCancel = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnConfirm = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblHint = New MaterialSkin.Controls.MaterialLabel()
        Me.txtDomain = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.lblDomain = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'txtPremiumCode
        '
        Me.txtPremiumCode.Depth = 0
        Me.txtPremiumCode.Hint = ""
        Me.txtPremiumCode.Location = New System.Drawing.Point(154, 95)
        Me.txtPremiumCode.MaxLength = 32767
        Me.txtPremiumCode.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtPremiumCode.Name = "txtPremiumCode"
        Me.txtPremiumCode.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtPremiumCode.SelectedText = ""
        Me.txtPremiumCode.SelectionLength = 0
        Me.txtPremiumCode.SelectionStart = 0
        Me.txtPremiumCode.Size = New System.Drawing.Size(354, 23)
        Me.txtPremiumCode.TabIndex = 0
        Me.txtPremiumCode.TabStop = False
        Me.txtPremiumCode.UseSystemPasswordChar = False
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.AutoSize = True
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(12, 96)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = "MaterialLabel2"
        Me.MaterialLabel2.Size = New System.Drawing.Size(110, 19)
        Me.MaterialLabel2.TabIndex = 5
        Me.MaterialLabel2.Text = "Premium Code:"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.Depth = 0
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(434, 164)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Primary = False
        Me.btnCancel.Size = New System.Drawing.Size(73, 36)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnConfirm
        '
        Me.btnConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirm.AutoSize = True
        Me.btnConfirm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConfirm.Depth = 0
        Me.btnConfirm.Icon = Nothing
        Me.btnConfirm.Location = New System.Drawing.Point(345, 164)
        Me.btnConfirm.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Primary = False
        Me.btnConfirm.Size = New System.Drawing.Size(81, 36)
        Me.btnConfirm.TabIndex = 2
        Me.btnConfirm.Text = "Confirm"
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'lblHint
        '
        Me.lblHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHint.AutoSize = True
        Me.lblHint.Depth = 0
        Me.lblHint.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHint.Location = New System.Drawing.Point(12, 172)
        Me.lblHint.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(301, 19)
        Me.lblHint.TabIndex = 17
        Me.lblHint.Text = "Ensure your premium code is an online key."
        '
        'txtDomain
        '
        Me.txtDomain.Depth = 0
        Me.txtDomain.Hint = ""
        Me.txtDomain.Location = New System.Drawing.Point(154, 126)
        Me.txtDomain.MaxLength = 32767
        Me.txtDomain.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtDomain.Name = "txtDomain"
        Me.txtDomain.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtDomain.SelectedText = ""
        Me.txtDomain.SelectionLength = 0
        Me.txtDomain.SelectionStart = 0
        Me.txtDomain.Size = New System.Drawing.Size(354, 23)
        Me.txtDomain.TabIndex = 1
        Me.txtDomain.TabStop = False
        Me.txtDomain.UseSystemPasswordChar = False
        Me.txtDomain.Visible = False
        '
        'lblDomain
        '
        Me.lblDomain.AutoSize = True
        Me.lblDomain.Depth = 0
        Me.lblDomain.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblDomain.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblDomain.Location = New System.Drawing.Point(12, 127)
        Me.lblDomain.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblDomain.Name = "lblDomain"
        Me.lblDomain.Size = New System.Drawing.Size(127, 19)
        Me.lblDomain.TabIndex = 18
        Me.lblDomain.Text = "365 Mail Address:"
        Me.lblDomain.Visible = False
        '
        'frmPremiumCodeActivation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 215)
        Me.Controls.Add(Me.txtDomain)
        Me.Controls.Add(Me.lblDomain)
        Me.Controls.Add(Me.lblHint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.txtPremiumCode)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPremiumCodeActivation"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Premium Code Activation"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtPremiumCode As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents btnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnConfirm As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblHint As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents txtDomain As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents lblDomain As MaterialSkin.Controls.MaterialLabel
End Class
