<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPremiumBuyPersonal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPremiumBuyPersonal))
        Me.PlanSelector = New System.Windows.Forms.ComboBox()
        Me.InfoLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.CancelButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.ConfirmButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.PlanLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.LogoPicture = New System.Windows.Forms.PictureBox()
        Me.HintLabel = New MaterialSkin.Controls.MaterialLabel()
        Me.OtherPaymentButton = New MaterialSkin.Controls.MaterialFlatButton()
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PlanSelector
        '
        Me.PlanSelector.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.PlanSelector.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.PlanSelector.FormattingEnabled = True
        Me.PlanSelector.Items.AddRange(New Object() {"", "PayPal", "AlertPay", "AliPay", "Skrill", "Perfect Money"})
        Me.PlanSelector.Location = New System.Drawing.Point(96, 230)
        Me.PlanSelector.Name = "ComboBox1"
        Me.PlanSelector.Size = New System.Drawing.Size(405, 28)
        Me.PlanSelector.TabIndex = 0
        '
        'InfoLabel
        '
        Me.InfoLabel.Depth = 0
        Me.InfoLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.InfoLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.InfoLabel.Location = New System.Drawing.Point(147, 78)
        Me.InfoLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.InfoLabel.Name = "lblInfo"
        Me.InfoLabel.Size = New System.Drawing.Size(354, 120)
        Me.InfoLabel.TabIndex = 11
        Me.InfoLabel.Text = resources.GetString("lblInfo.Text")
        Me.InfoLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CancelButton
        '
        Me.CancelButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.CancelButton.AutoSize = True
        Me.CancelButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.CancelButton.Depth = 0
        Me.CancelButton.Icon = Nothing
        Me.CancelButton.Location = New System.Drawing.Point(428, 289)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.CancelButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.CancelButton.Name = "btnCancel"
        Me.CancelButton.Primary = False
        Me.CancelButton.Size = New System.Drawing.Size(73, 36)
        Me.CancelButton.TabIndex = 18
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
        Me.ConfirmButton.Location = New System.Drawing.Point(229, 289)
        Me.ConfirmButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ConfirmButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ConfirmButton.Name = "btnConfirm"
        Me.ConfirmButton.Primary = False
        Me.ConfirmButton.Size = New System.Drawing.Size(191, 36)
        Me.ConfirmButton.TabIndex = 17
        Me.ConfirmButton.Text = "Yes, view payment information"
        Me.ConfirmButton.UseVisualStyleBackColor = True
        '
        'PlanLabel
        '
        Me.PlanLabel.AutoSize = True
        Me.PlanLabel.Depth = 0
        Me.PlanLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.PlanLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.PlanLabel.Location = New System.Drawing.Point(12, 234)
        Me.PlanLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.PlanLabel.Name = "MaterialLabel2"
        Me.PlanLabel.Size = New System.Drawing.Size(70, 19)
        Me.PlanLabel.TabIndex = 19
        Me.PlanLabel.Text = "In the box:"
        '
        'LogoPicture
        '
        Me.LogoPicture.BackColor = System.Drawing.Color.Transparent
        Me.LogoPicture.Image = My.Resources.premiumlogo
        Me.LogoPicture.Location = New System.Drawing.Point(15, 78)
        Me.LogoPicture.Name = "PictureBox1"
        Me.LogoPicture.Size = New System.Drawing.Size(120, 120)
        Me.LogoPicture.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.LogoPicture.TabIndex = 20
        Me.LogoPicture.TabStop = False
        '
        'HintLabel
        '
        Me.HintLabel.AutoSize = True
        Me.HintLabel.Depth = 0
        Me.HintLabel.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.HintLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.HintLabel.Location = New System.Drawing.Point(12, 297)
        Me.HintLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.HintLabel.Name = "lblHint"
        Me.HintLabel.Size = New System.Drawing.Size(0, 19)
        Me.HintLabel.TabIndex = 21
        '
        'OtherPaymentButton
        '
        Me.OtherPaymentButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OtherPaymentButton.AutoSize = True
        Me.OtherPaymentButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.OtherPaymentButton.Depth = 0
        Me.OtherPaymentButton.Icon = Nothing
        Me.OtherPaymentButton.Location = New System.Drawing.Point(15, 289)
        Me.OtherPaymentButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.OtherPaymentButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.OtherPaymentButton.Name = "btnOtherPayment"
        Me.OtherPaymentButton.Primary = False
        Me.OtherPaymentButton.Size = New System.Drawing.Size(177, 36)
        Me.OtherPaymentButton.TabIndex = 22
        Me.OtherPaymentButton.Text = "I'd like to use another way"
        Me.OtherPaymentButton.UseVisualStyleBackColor = True
        '
        'frmPremiumBuyPersonal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(514, 340)
        Me.Controls.Add(Me.OtherPaymentButton)
        Me.Controls.Add(Me.HintLabel)
        Me.Controls.Add(Me.LogoPicture)
        Me.Controls.Add(Me.PlanLabel)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ConfirmButton)
        Me.Controls.Add(Me.InfoLabel)
        Me.Controls.Add(Me.PlanSelector)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPremiumBuyPersonal"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Payment Information"
        CType(Me.LogoPicture, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PlanSelector As System.Windows.Forms.ComboBox
    Friend WithEvents InfoLabel As MaterialSkin.Controls.MaterialLabel
    Friend Shadows WithEvents CancelButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents ConfirmButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents PlanLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LogoPicture As PictureBox
    Friend WithEvents HintLabel As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents OtherPaymentButton As MaterialSkin.Controls.MaterialFlatButton
End Class
