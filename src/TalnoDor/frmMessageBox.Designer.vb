<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMessageBox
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
        Me.BtnCancel = New MaterialSkin.Controls.MaterialFlatButton()
        Me.BtnConfirm = New MaterialSkin.Controls.MaterialFlatButton()
        Me.IconPictureBox = New System.Windows.Forms.PictureBox()
        Me.MessageLabel = New MaterialSkin.Controls.MaterialLabel()
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.AutoSize = True
        Me.BtnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnCancel.Depth = 0
        Me.BtnCancel.Icon = Nothing
        Me.BtnCancel.Location = New System.Drawing.Point(443, 199)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.BtnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.BtnCancel.Name = "btnCancel"
        Me.BtnCancel.Primary = False
        Me.BtnCancel.Size = New System.Drawing.Size(73, 36)
        Me.BtnCancel.TabIndex = 14
        Me.BtnCancel.Text = "Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnConfirm
        '
        Me.BtnConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnConfirm.AutoSize = True
        Me.BtnConfirm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnConfirm.Depth = 0
        Me.BtnConfirm.Icon = Nothing
        Me.BtnConfirm.Location = New System.Drawing.Point(354, 199)
        Me.BtnConfirm.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.BtnConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.BtnConfirm.Name = "btnConfirm"
        Me.BtnConfirm.Primary = False
        Me.BtnConfirm.Size = New System.Drawing.Size(81, 36)
        Me.BtnConfirm.TabIndex = 13
        Me.BtnConfirm.Text = "Confirm"
        Me.BtnConfirm.UseVisualStyleBackColor = True
        '
        'IconPictureBox
        '
        Me.IconPictureBox.BackColor = System.Drawing.Color.Transparent
        Me.IconPictureBox.Image = My.Resources.InfoIcon
        Me.IconPictureBox.Location = New System.Drawing.Point(12, 78)
        Me.IconPictureBox.Name = "PictureBox1"
        Me.IconPictureBox.Size = New System.Drawing.Size(100, 100)
        Me.IconPictureBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.IconPictureBox.TabIndex = 15
        Me.IconPictureBox.TabStop = False
        '
        'MessageLabel
        '
        Me.MessageLabel.Depth = 0
        Me.MessageLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!)
        Me.MessageLabel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MessageLabel.Location = New System.Drawing.Point(118, 78)
        Me.MessageLabel.MouseState = MaterialSkin.MouseState.HOVER
        Me.MessageLabel.Name = "MaterialLabel1"
        Me.MessageLabel.Size = New System.Drawing.Size(389, 100)
        Me.MessageLabel.TabIndex = 16
        Me.MessageLabel.Text = "Message"
        Me.MessageLabel.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.MessageLabel.UseMnemonic = False
        '
        'frmMessageBox
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(520, 250)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.IconPictureBox)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnConfirm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmMessageBox"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Information"
        CType(Me.IconPictureBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents BtnConfirm As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents IconPictureBox As System.Windows.Forms.PictureBox
    Friend WithEvents MessageLabel As MaterialSkin.Controls.MaterialLabel
End Class
