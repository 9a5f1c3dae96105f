<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class EncryptionParamsControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.lblSalt = New Bunifu.Framework.UI.BunifuCustomLabel()
        Me.txtSalt = New Bunifu.Framework.UI.BunifuMetroTextbox()
        Me.lblVector = New Bunifu.Framework.UI.BunifuCustomLabel()
        Me.txtIV = New Bunifu.Framework.UI.BunifuMetroTextbox()
        Me.lblIterations = New Bunifu.Framework.UI.BunifuCustomLabel()
        Me.txtIterations = New Bunifu.Framework.UI.BunifuMetroTextbox()
        Me.SuspendLayout()
        '
        'lblSalt
        '
        Me.lblSalt.AutoSize = True
        Me.lblSalt.BackColor = System.Drawing.Color.Transparent
        Me.lblSalt.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblSalt.Location = New System.Drawing.Point(9, 15)
        Me.lblSalt.Name = "lblSalt"
        Me.lblSalt.Size = New System.Drawing.Size(105, 17)
        Me.lblSalt.TabIndex = 9
        Me.lblSalt.Text = "Encryption salt:"
        '
        'txtSalt
        '
        Me.txtSalt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSalt.BorderColorFocused = System.Drawing.Color.Blue
        Me.txtSalt.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSalt.BorderColorMouseHover = System.Drawing.Color.Blue
        Me.txtSalt.BorderThickness = 3
        Me.txtSalt.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtSalt.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.txtSalt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtSalt.isPassword = False
        Me.txtSalt.Location = New System.Drawing.Point(4, 36)
        Me.txtSalt.Margin = New System.Windows.Forms.Padding(4)
        Me.txtSalt.Name = "txtSalt"
        Me.txtSalt.Size = New System.Drawing.Size(626, 30)
        Me.txtSalt.TabIndex = 8
        Me.txtSalt.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblVector
        '
        Me.lblVector.AutoSize = True
        Me.lblVector.BackColor = System.Drawing.Color.Transparent
        Me.lblVector.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblVector.Location = New System.Drawing.Point(9, 79)
        Me.lblVector.Name = "lblVector"
        Me.lblVector.Size = New System.Drawing.Size(135, 17)
        Me.lblVector.TabIndex = 11
        Me.lblVector.Text = "Initialization vector:"
        '
        'txtIV
        '
        Me.txtIV.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIV.BorderColorFocused = System.Drawing.Color.Blue
        Me.txtIV.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtIV.BorderColorMouseHover = System.Drawing.Color.Blue
        Me.txtIV.BorderThickness = 3
        Me.txtIV.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIV.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.txtIV.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtIV.isPassword = False
        Me.txtIV.Location = New System.Drawing.Point(4, 100)
        Me.txtIV.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIV.Name = "txtIV"
        Me.txtIV.Size = New System.Drawing.Size(626, 30)
        Me.txtIV.TabIndex = 10
        Me.txtIV.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'lblIterations
        '
        Me.lblIterations.AutoSize = True
        Me.lblIterations.BackColor = System.Drawing.Color.Transparent
        Me.lblIterations.Font = New System.Drawing.Font("Century Gothic", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblIterations.Location = New System.Drawing.Point(9, 137)
        Me.lblIterations.Name = "lblIterations"
        Me.lblIterations.Size = New System.Drawing.Size(71, 17)
        Me.lblIterations.TabIndex = 13
        Me.lblIterations.Text = "Iterations:"
        '
        'txtIterations
        '
        Me.txtIterations.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIterations.BorderColorFocused = System.Drawing.Color.Blue
        Me.txtIterations.BorderColorIdle = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtIterations.BorderColorMouseHover = System.Drawing.Color.Blue
        Me.txtIterations.BorderThickness = 3
        Me.txtIterations.Cursor = System.Windows.Forms.Cursors.IBeam
        Me.txtIterations.Font = New System.Drawing.Font("Century Gothic", 9.75!)
        Me.txtIterations.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.txtIterations.isPassword = False
        Me.txtIterations.Location = New System.Drawing.Point(4, 158)
        Me.txtIterations.Margin = New System.Windows.Forms.Padding(4)
        Me.txtIterations.Name = "txtIterations"
        Me.txtIterations.Size = New System.Drawing.Size(626, 30)
        Me.txtIterations.TabIndex = 12
        Me.txtIterations.TextAlign = System.Windows.Forms.HorizontalAlignment.Left
        '
        'EncryptionParamsControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblIterations)
        Me.Controls.Add(Me.txtIterations)
        Me.Controls.Add(Me.lblVector)
        Me.Controls.Add(Me.txtIV)
        Me.Controls.Add(Me.lblSalt)
        Me.Controls.Add(Me.txtSalt)
        Me.Name = "EncryptionParamsControl"
        Me.Size = New System.Drawing.Size(634, 213)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblSalt As Bunifu.Framework.UI.BunifuCustomLabel
    Friend WithEvents txtSalt As Bunifu.Framework.UI.BunifuMetroTextbox
    Friend WithEvents lblVector As Bunifu.Framework.UI.BunifuCustomLabel
    Friend WithEvents txtIV As Bunifu.Framework.UI.BunifuMetroTextbox
    Friend WithEvents lblIterations As Bunifu.Framework.UI.BunifuCustomLabel
    Friend WithEvents txtIterations As Bunifu.Framework.UI.BunifuMetroTextbox
End Class
