<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPremiumBuySelect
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
        Me.PersonalRadioButton = New MaterialSkin.Controls.MaterialRadioButton()
        Me.CompanyRadioButton = New MaterialSkin.Controls.MaterialRadioButton()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.PersonalInfoLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.CompanyInfoLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'PersonalRadioButton
        '
        Me.PersonalRadioButton.AutoSize = True
        Me.PersonalRadioButton.Checked = True
        Me.PersonalRadioButton.Depth = 0
        Me.PersonalRadioButton.Font = New System.Drawing.Font("Open Sans", 10.0!)
        Me.PersonalRadioButton.Location = New System.Drawing.Point(9, 92)
        Me.PersonalRadioButton.Margin = New System.Windows.Forms.Padding(0)
        Me.PersonalRadioButton.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.PersonalRadioButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.PersonalRadioButton.Name = "rbPersonal"
        Me.PersonalRadioButton.Ripple = True
        Me.PersonalRadioButton.Size = New System.Drawing.Size(163, 30)
        Me.PersonalRadioButton.TabIndex = 2
        Me.PersonalRadioButton.TabStop = True
        Me.PersonalRadioButton.Text = "Buy Personal License"
        Me.PersonalRadioButton.UseVisualStyleBackColor = True
        '
        'CompanyRadioButton
        '
        Me.CompanyRadioButton.AutoSize = True
        Me.CompanyRadioButton.Depth = 0
        Me.CompanyRadioButton.Font = New System.Drawing.Font("Open Sans", 10.0!)
        Me.CompanyRadioButton.Location = New System.Drawing.Point(9, 171)
        Me.CompanyRadioButton.Margin = New System.Windows.Forms.Padding(0)
        Me.CompanyRadioButton.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.CompanyRadioButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CompanyRadioButton.Name = "rbCompany"
        Me.CompanyRadioButton.Ripple = True
        Me.CompanyRadioButton.Size = New System.Drawing.Size(330, 30)
        Me.CompanyRadioButton.TabIndex = 3
        Me.CompanyRadioButton.Text = "Buy Enterprise License Corporate Online Store"
        Me.CompanyRadioButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(443, 282)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 20
        Me.CancelButton.Text = "CANCEL"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'ConfirmButton
        '
        Me.ConfirmButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ConfirmButton.AutoSize = True
        Me.ConfirmButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ConfirmButton.Depth = 0
        Me.ConfirmButton.Icon = Nothing
        Me.ConfirmButton.Location = New System.Drawing.Point(347, 282)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ConfirmButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Primary = False
        Me.ConfirmButton.Size = New System.Drawing.Size(88, 36)
        Me.ConfirmButton.TabIndex = 19
        Me.ConfirmButton.Text = "CONFIRM"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'PersonalInfoLabel
        '
        Me.PersonalInfoLabel.Depth = 0
        Me.PersonalInfoLabel.Font = New System.Drawing.Font("Open Sans", 11.0!)
        Me.PersonalInfoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PersonalInfoLabel.Location = New System.Drawing.Point(10, 123)
        Me.PersonalInfoLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.PersonalInfoLabel.Name = "lblPersonalInfo"
        Me.PersonalInfoLabel.Size = New System.Drawing.Size(507, 40)
        Me.PersonalInfoLabel.TabIndex = 21
        Me.PersonalInfoLabel.Text = "TEXT"
        '
        'CompanyInfoLabel
        '
        Me.CompanyInfoLabel.Depth = 0
        Me.CompanyInfoLabel.Font = New System.Drawing.Font("Open Sans", 11.0!)
        Me.CompanyInfoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.CompanyInfoLabel.Location = New System.Drawing.Point(10, 203)
        Me.CompanyInfoLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.CompanyInfoLabel.Name = "lblCompanyInfo"
        Me.CompanyInfoLabel.Size = New System.Drawing.Size(507, 65)
        Me.CompanyInfoLabel.TabIndex = 22
        Me.CompanyInfoLabel.Text = "TEXT"
        '
        'frmPremiumBuySelect
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(529, 333)
        Me.Controls.Add(Me.CompanyInfoLabel)
        Me.Controls.Add(Me.PersonalInfoLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.CompanyRadioButton)
        Me.Controls.Add(Me.PersonalRadioButton)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPremiumBuySelect"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "SELECT LICENSE TYPE to BUY"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PersonalRadioButton As MaterialSkin.Controls.MaterialRadioButton
    Friend Shadows WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents PersonalInfoLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents CompanyInfoLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents CompanyRadioButton As MaterialSkin.Controls.MaterialRadioButton

End Class
