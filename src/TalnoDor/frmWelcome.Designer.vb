Imports MaterialSkin

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWelcome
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
        Me.lblHint = New MaterialSkin.Controls.MaterialLabel()
        Me.rbOnline = New MaterialSkin.Controls.MaterialRadioButton()
        Me.rbLocal = New MaterialSkin.Controls.MaterialRadioButton()
        Me.MaterialLabel1 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.txtEmail = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.MaterialLabel3 = New MaterialSkin.Controls.MaterialLabel()
        Me.btnConfirm = New MaterialSkin.Controls.MaterialFlatButton()
        Me.MaterialLabel4 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialCheckBox1 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.lblPP = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'lblHint
        '
        Me.lblHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHint.AutoSize = True
        Me.lblHint.Depth = 0
        Me.lblHint.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHint.Location = New System.Drawing.Point(16, 432)
        Me.lblHint.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblHint.Name = "lblHint"
        Me.lblHint.Size = New System.Drawing.Size(248, 19)
        Me.lblHint.TabIndex = 17
        Me.lblHint.Text = "Your passphrase is:"
        '
        'rbOnline
        '
        Me.rbOnline.AutoSize = True
        Me.rbOnline.Checked = True
        Me.rbOnline.Depth = 0
        Me.rbOnline.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.rbOnline.Location = New System.Drawing.Point(16, 216)
        Me.rbOnline.Margin = New System.Windows.Forms.Padding(0)
        Me.rbOnline.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.rbOnline.MouseState = MaterialSkin.MouseState.HOVER
        Me.rbOnline.Name = "rbOnline"
        Me.rbOnline.Ripple = True
        Me.rbOnline.Size = New System.Drawing.Size(188, 30)
        Me.rbOnline.TabIndex = 2
        Me.rbOnline.TabStop = True
        Me.rbOnline.Text = "Use online storage"
        Me.rbOnline.UseVisualStyleBackColor = True
        '
        'rbLocal
        '
        Me.rbLocal.AutoSize = True
        Me.rbLocal.Depth = 0
        Me.rbLocal.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.rbLocal.Location = New System.Drawing.Point(16, 126)
        Me.rbLocal.Margin = New System.Windows.Forms.Padding(0)
        Me.rbLocal.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.rbLocal.MouseState = MaterialSkin.MouseState.HOVER
        Me.rbLocal.Name = "rbLocal"
        Me.rbLocal.Ripple = True
        Me.rbLocal.Size = New System.Drawing.Size(175, 30)
        Me.rbLocal.TabIndex = 1
        Me.rbLocal.Text = "Use local storage"
        Me.rbLocal.UseVisualStyleBackColor = True
        '
        'MaterialLabel1
        '
        Me.MaterialLabel1.Depth = 0
        Me.MaterialLabel1.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel1.Location = New System.Drawing.Point(16, 156)
        Me.MaterialLabel1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel1.Name = "MaterialLabel1"
        Me.MaterialLabel1.Size = New System.Drawing.Size(602, 47)
        Me.MaterialLabel1.TabIndex = 20
        Me.MaterialLabel1.Text = "Local storage means that your databases will be saved on your computer." &
        "  If something occurs and your computer is broken, your database will be lost."
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(16, 246)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = "MaterialLabel2"
        Me.MaterialLabel2.Size = New System.Drawing.Size(602, 67)
        Me.MaterialLabel2.TabIndex = 21
        Me.MaterialLabel2.Text = "Online storage means that you will create account where passwords will be stored." &
        "  Then, using same login information you will be able to log in from multiple dev" &
        "ices and view your passwords."
        '
        'txtEmail
        '
        Me.txtEmail.Depth = 0
        Me.txtEmail.Hint = ""
        Me.txtEmail.Location = New System.Drawing.Point(134, 326)
        Me.txtEmail.MaxLength = 32767
        Me.txtEmail.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtEmail.SelectedText = ""
        Me.txtEmail.SelectionLength = 0
        Me.txtEmail.SelectionStart = 0
        Me.txtEmail.Size = New System.Drawing.Size(484, 23)
        Me.txtEmail.TabIndex = 0
        Me.txtEmail.TabStop = False
        Me.txtEmail.UseSystemPasswordChar = False
        '
        'MaterialLabel3
        '
        Me.MaterialLabel3.AutoSize = True
        Me.MaterialLabel3.Depth = 0
        Me.MaterialLabel3.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel3.Location = New System.Drawing.Point(16, 326)
        Me.MaterialLabel3.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel3.Name = "MaterialLabel3"
        Me.MaterialLabel3.Size = New System.Drawing.Size(89, 19)
        Me.MaterialLabel3.TabIndex = 22
        Me.MaterialLabel3.Text = "Set password"
        '
        'btnConfirm
        '
        Me.btnConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnConfirm.AutoSize = True
        Me.btnConfirm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnConfirm.Depth = 0
        Me.btnConfirm.Icon = Nothing
        Me.btnConfirm.Location = New System.Drawing.Point(530, 424)
        Me.btnConfirm.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnConfirm.Name = "btnConfirm"
        Me.btnConfirm.Primary = False
        Me.btnConfirm.Size = New System.Drawing.Size(88, 36)
        Me.btnConfirm.TabIndex = 3
        Me.btnConfirm.Text = "Confirm"
        Me.btnConfirm.UseVisualStyleBackColor = True
        '
        'MaterialLabel4
        '
        Me.MaterialLabel4.AutoSize = True
        Me.MaterialLabel4.Depth = 0
        Me.MaterialLabel4.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel4.Location = New System.Drawing.Point(17, 82)
        Me.MaterialLabel4.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel4.Name = "MaterialLabel4"
        Me.MaterialLabel4.Size = New System.Drawing.Size(247, 19)
        Me.MaterialLabel4.TabIndex = 25
        Me.MaterialLabel4.Text = "Choose storage for your passwords"
        '
        'MaterialCheckBox1
        '
        Me.MaterialCheckBox1.AutoSize = True
        Me.MaterialCheckBox1.Depth = 0
        Me.MaterialCheckBox1.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.MaterialCheckBox1.Location = New System.Drawing.Point(16, 354)
        Me.MaterialCheckBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox1.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox1.Name = "MaterialCheckBox1"
        Me.MaterialCheckBox1.Ripple = True
        Me.MaterialCheckBox1.Size = New System.Drawing.Size(310, 30)
        Me.MaterialCheckBox1.TabIndex = 26
        Me.MaterialCheckBox1.Text = "Your passphrase is same as on other devices"
        Me.MaterialCheckBox1.UseVisualStyleBackColor = True
        '
        'lblPP
        '
        Me.lblPP.AutoSize = True
        Me.lblPP.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblPP.Depth = 0
        Me.lblPP.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblPP.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblPP.Location = New System.Drawing.Point(396, 358)
        Me.lblPP.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblPP.Name = "lblPP"
        Me.lblPP.Size = New System.Drawing.Size(222, 19)
        Me.lblPP.TabIndex = 27
        Me.lblPP.Text = "I don't know my passphrase"
        Me.lblPP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'frmWelcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(630, 475)
        Me.Controls.Add(Me.lblPP)
        Me.Controls.Add(Me.MaterialCheckBox1)
        Me.Controls.Add(Me.MaterialLabel4)
        Me.Controls.Add(Me.btnConfirm)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.MaterialLabel3)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.Controls.Add(Me.MaterialLabel1)
        Me.Controls.Add(Me.rbOnline)
        Me.Controls.Add(Me.rbLocal)
        Me.Controls.Add(Me.lblHint)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmWelcome"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Welcome to Telbeza! Let's set up the password manager..."
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblHint As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents rbOnline As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents rbLocal As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents MaterialLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents txtEmail As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents MaterialLabel3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents btnConfirm As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents MaterialLabel4 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialCheckBox1 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents lblPP As MaterialSkin.Controls.MaterialLabel
End Class
