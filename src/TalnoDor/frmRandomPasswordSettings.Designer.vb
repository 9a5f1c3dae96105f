<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRandomPasswordSettings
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
        Me.txtLength = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.MaterialLabel1 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialCheckBox1 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialCheckBox2 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.MaterialCheckBox3 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.MaterialCheckBox4 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.MaterialCheckBox5 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.txtChars = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.btnCancel = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnConfirm = New MaterialSkin.Controls.MaterialFlatButton()
        Me.MaterialCheckBox6 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.MaterialLabel3 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialCheckBox7 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.SuspendLayout()
        '
        'txtLength
        '
        Me.txtLength.Depth = 0
        Me.txtLength.Hint = ""
        Me.txtLength.Location = New System.Drawing.Point(146, 85)
        Me.txtLength.MaxLength = 32767
        Me.txtLength.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtLength.Name = "txtLength"
        Me.txtLength.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtLength.SelectedText = ""
        Me.txtLength.SelectionLength = 0
        Me.txtLength.SelectionStart = 0
        Me.txtLength.Size = New System.Drawing.Size(358, 23)
        Me.txtLength.TabIndex = 3
        Me.txtLength.TabStop = False
        Me.txtLength.UseSystemPasswordChar = False
        '
        'MaterialLabel1
        '
        Me.MaterialLabel1.AutoSize = True
        Me.MaterialLabel1.Depth = 0
        Me.MaterialLabel1.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel1.Location = New System.Drawing.Point(10, 85)
        Me.MaterialLabel1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel1.Name = "MaterialLabel1"
        Me.MaterialLabel1.Size = New System.Drawing.Size(124, 19)
        Me.MaterialLabel1.TabIndex = 2
        Me.MaterialLabel1.Text = "Default password length"
        '
        'MaterialCheckBox1
        '
        Me.MaterialCheckBox1.AutoSize = True
        Me.MaterialCheckBox1.Checked = True
        Me.MaterialCheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MaterialCheckBox1.Depth = 0
        Me.MaterialCheckBox1.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox1.Location = New System.Drawing.Point(146, 119)
        Me.MaterialCheckBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox1.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox1.Name = "MaterialCheckBox1"
        Me.MaterialCheckBox1.Ripple = True
        Me.MaterialCheckBox1.Size = New System.Drawing.Size(52, 30)
        Me.MaterialCheckBox1.TabIndex = 12
        Me.MaterialCheckBox1.Text = "A..Z"
        Me.MaterialCheckBox1.UseVisualStyleBackColor = True
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.AutoSize = True
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(10, 123)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = "MaterialLabel2"
        Me.MaterialLabel2.Size = New System.Drawing.Size(86, 19)
        Me.MaterialLabel2.TabIndex = 13
        Me.MaterialLabel2.Text = "Use charset:"
        '
        'MaterialCheckBox2
        '
        Me.MaterialCheckBox2.AutoSize = True
        Me.MaterialCheckBox2.Checked = True
        Me.MaterialCheckBox2.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MaterialCheckBox2.Depth = 0
        Me.MaterialCheckBox2.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox2.Location = New System.Drawing.Point(211, 119)
        Me.MaterialCheckBox2.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox2.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox2.Name = "MaterialCheckBox2"
        Me.MaterialCheckBox2.Ripple = True
        Me.MaterialCheckBox2.Size = New System.Drawing.Size(49, 30)
        Me.MaterialCheckBox2.TabIndex = 14
        Me.MaterialCheckBox2.Text = "a..z"
        Me.MaterialCheckBox2.UseVisualStyleBackColor = True
        '
        'MaterialCheckBox3
        '
        Me.MaterialCheckBox3.AutoSize = True
        Me.MaterialCheckBox3.Checked = True
        Me.MaterialCheckBox3.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MaterialCheckBox3.Depth = 0
        Me.MaterialCheckBox3.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox3.Location = New System.Drawing.Point(273, 119)
        Me.MaterialCheckBox3.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox3.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox3.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox3.Name = "MaterialCheckBox3"
        Me.MaterialCheckBox3.Ripple = True
        Me.MaterialCheckBox3.Size = New System.Drawing.Size(50, 30)
        Me.MaterialCheckBox3.TabIndex = 15
        Me.MaterialCheckBox3.Text = "0..9"
        Me.MaterialCheckBox3.UseVisualStyleBackColor = True
        '
        'MaterialCheckBox4
        '
        Me.MaterialCheckBox4.AutoSize = True
        Me.MaterialCheckBox4.Checked = True
        Me.MaterialCheckBox4.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MaterialCheckBox4.Depth = 0
        Me.MaterialCheckBox4.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox4.Location = New System.Drawing.Point(335, 119)
        Me.MaterialCheckBox4.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox4.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox4.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox4.Name = "MaterialCheckBox4"
        Me.MaterialCheckBox4.Ripple = True
        Me.MaterialCheckBox4.Size = New System.Drawing.Size(75, 30)
        Me.MaterialCheckBox4.TabIndex = 16
        Me.MaterialCheckBox4.Text = "Special"
        Me.MaterialCheckBox4.UseVisualStyleBackColor = True
        '
        'MaterialCheckBox5
        '
        Me.MaterialCheckBox5.AutoSize = True
        Me.MaterialCheckBox5.Checked = True
        Me.MaterialCheckBox5.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MaterialCheckBox5.Depth = 0
        Me.MaterialCheckBox5.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox5.Location = New System.Drawing.Point(418, 119)
        Me.MaterialCheckBox5.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox5.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox5.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox5.Name = "MaterialCheckBox5"
        Me.MaterialCheckBox5.Ripple = True
        Me.MaterialCheckBox5.Size = New System.Drawing.Size(86, 30)
        Me.MaterialCheckBox5.TabIndex = 17
        Me.MaterialCheckBox5.Text = "Own chars:"
        Me.MaterialCheckBox5.UseVisualStyleBackColor = True
        '
        'txtChars
        '
        Me.txtChars.Depth = 0
        Me.txtChars.Hint = ""
        Me.txtChars.Location = New System.Drawing.Point(146, 161)
        Me.txtChars.MaxLength = 32767
        Me.txtChars.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtChars.Name = "txtChars"
        Me.txtChars.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtChars.SelectedText = ""
        Me.txtChars.SelectionLength = 0
        Me.txtChars.SelectionStart = 0
        Me.txtChars.Size = New System.Drawing.Size(358, 23)
        Me.txtChars.TabIndex = 18
        Me.txtChars.TabStop = False
        Me.txtChars.UseSystemPasswordChar = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.Depth = 0
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(431, 251)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Primary = False
        Me.btnCancel.Size = New System.Drawing.Size(73, 36)
        Me.btnCancel.TabIndex = 20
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
        Me.btnConfirm.Location = New System.Drawing.Point(342, 251)
        Me.btnConfirm.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Primary = False
        Me.btnConfirm.Size = New System.Drawing.Size(81, 36)
        Me.btnConfirm.TabIndex = 19
        Me.btnConfirm.Text = "Confirm"
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'MaterialCheckBox6
        '
        Me.MaterialCheckBox6.AutoSize = True
        Me.MaterialCheckBox6.Depth = 0
        Me.MaterialCheckBox6.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox6.Location = New System.Drawing.Point(14, 199)
        Me.MaterialCheckBox6.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox6.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox6.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox6.Name = "MaterialCheckBox6"
        Me.MaterialCheckBox6.Ripple = True
        Me.MaterialCheckBox6.Size = New System.Drawing.Size(418, 30)
        Me.MaterialCheckBox6.TabIndex = 21
        Me.MaterialCheckBox6.Text = "Always ask for length and charset"
        Me.MaterialCheckBox6.UseVisualStyleBackColor = True
        '
        'MaterialLabel3
        '
        Me.MaterialLabel3.AutoSize = True
        Me.MaterialLabel3.Depth = 0
        Me.MaterialLabel3.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel3.Location = New System.Drawing.Point(10, 161)
        Me.MaterialLabel3.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel3.Name = "MaterialLabel3"
        Me.MaterialLabel3.Size = New System.Drawing.Size(106, 19)
        Me.MaterialLabel3.TabIndex = 22
        Me.MaterialLabel3.Text = "Own characters:"
        '
        'MaterialCheckBox7
        '
        Me.MaterialCheckBox7.AutoSize = True
        Me.MaterialCheckBox7.Depth = 0
        Me.MaterialCheckBox7.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox7.Location = New System.Drawing.Point(14, 255)
        Me.MaterialCheckBox7.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox7.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox7.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox7.Name = "MaterialCheckBox7"
        Me.MaterialCheckBox7.Ripple = True
        Me.MaterialCheckBox7.Size = New System.Drawing.Size(113, 30)
        Me.MaterialCheckBox7.TabIndex = 23
        Me.MaterialCheckBox7.Text = "Easy-to-read"
        Me.MaterialCheckBox7.UseVisualStyleBackColor = True
        Me.MaterialCheckBox7.Visible = False
        '
        'frmRandomPasswordSettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(519, 302)
        Me.Controls.Add(Me.MaterialCheckBox7)
        Me.Controls.Add(Me.MaterialLabel3)
        Me.Controls.Add(Me.MaterialCheckBox6)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.txtChars)
        Me.Controls.Add(Me.MaterialCheckBox5)
        Me.Controls.Add(Me.MaterialCheckBox4)
        Me.Controls.Add(Me.MaterialCheckBox3)
        Me.Controls.Add(Me.MaterialCheckBox2)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.Controls.Add(Me.MaterialCheckBox1)
        Me.Controls.Add(Me.txtLength)
        Me.Controls.Add(Me.MaterialLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmRandomPasswordSettings"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create Random Password"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtLength As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents MaterialLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialCheckBox1 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialCheckBox2 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents MaterialCheckBox3 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents MaterialCheckBox4 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents MaterialCheckBox5 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents txtChars As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents btnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnConfirm As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialCheckBox6 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents MaterialLabel3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialCheckBox7 As MaterialSkin.Controls.MaterialCheckBox
End Class
