<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPasswordRecord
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
        Me.LblId = New MaterialSkin.Controls.MaterialLabel()
        Me.LblUrl = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialLabel3 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialLabel4 = New MaterialSkin.Controls.MaterialLabel()
        Me.LblEmail = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialLabel6 = New MaterialSkin.Controls.MaterialLabel()
        Me.TxtDescription = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.TxtEmail = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.txtPassword = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.TxtUsername = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.TxtUrl = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.TxtId = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.BtnGenerate = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.LblHint = New MaterialSkin.Controls.MaterialLabel()
        Me.CheckShowPassword = New MaterialSkin.Controls.MaterialCheckBox()
        Me.BtnSelectSite = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.LblNotes = New MaterialSkin.Controls.MaterialLabel()
        Me.TxtNotes = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'BtnCancel
        '
        Me.BtnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnCancel.AutoSize = True
        Me.BtnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnCancel.Depth = 0
        Me.BtnCancel.Icon = Nothing
        Me.BtnCancel.Location = New System.Drawing.Point(582, 481)
        Me.BtnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.BtnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.BtnCancel.Name = "btnCancel"
        Me.BtnCancel.Primary = False
        Me.BtnCancel.Size = New System.Drawing.Size(73, 36)
        Me.BtnCancel.TabIndex = 9
        Me.BtnCancel.Text = "&Cancel"
        Me.BtnCancel.UseVisualStyleBackColor = True
        '
        'BtnConfirm
        '
        Me.BtnConfirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnConfirm.AutoSize = True
        Me.BtnConfirm.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnConfirm.Depth = 0
        Me.BtnConfirm.Icon = Nothing
        Me.BtnConfirm.Location = New System.Drawing.Point(519, 481)
        Me.BtnConfirm.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.BtnConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.BtnConfirm.Name = "btnConfirm"
        Me.BtnConfirm.Primary = False
        Me.BtnConfirm.Size = New System.Drawing.Size(55, 36)
        Me.BtnConfirm.TabIndex = 8
        Me.BtnConfirm.Text = "&OK"
        Me.BtnConfirm.UseVisualStyleBackColor = True
        '
        'LblId
        '
        Me.LblId.AutoSize = True
        Me.LblId.Depth = 0
        Me.LblId.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.LblId.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblId.Location = New System.Drawing.Point(12, 78)
        Me.LblId.MouseState = MaterialSkin.MouseState.HOVER
        Me.LblId.Name = "MaterialLabel1"
        Me.LblId.Size = New System.Drawing.Size(78, 19)
        Me.LblId.TabIndex = 13
        Me.LblId.Text = "ID:"
        '
        'LblUrl
        '
        Me.LblUrl.AutoSize = True
        Me.LblUrl.Depth = 0
        Me.LblUrl.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.LblUrl.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblUrl.Location = New System.Drawing.Point(12, 155)
        Me.LblUrl.MouseState = MaterialSkin.MouseState.HOVER
        Me.LblUrl.Name = "MaterialLabel2"
        Me.LblUrl.Size = New System.Drawing.Size(39, 19)
        Me.LblUrl.TabIndex = 14
        Me.LblUrl.Text = "URL:"
        '
        'MaterialLabel3
        '
        Me.MaterialLabel3.AutoSize = True
        Me.MaterialLabel3.Depth = 0
        Me.MaterialLabel3.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel3.Location = New System.Drawing.Point(12, 193)
        Me.MaterialLabel3.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel3.Name = "MaterialLabel3"
        Me.MaterialLabel3.Size = New System.Drawing.Size(81, 19)
        Me.MaterialLabel3.TabIndex = 15
        Me.MaterialLabel3.Text = "Username:"
        '
        'MaterialLabel4
        '
        Me.MaterialLabel4.AutoSize = True
        Me.MaterialLabel4.Depth = 0
        Me.MaterialLabel4.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel4.Location = New System.Drawing.Point(12, 232)
        Me.MaterialLabel4.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel4.Name = "MaterialLabel4"
        Me.MaterialLabel4.Size = New System.Drawing.Size(79, 19)
        Me.MaterialLabel4.TabIndex = 16
        Me.MaterialLabel4.Text = "Password:"
        '
        'LblEmail
        '
        Me.LblEmail.AutoSize = True
        Me.LblEmail.Depth = 0
        Me.LblEmail.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.LblEmail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblEmail.Location = New System.Drawing.Point(12, 299)
        Me.LblEmail.MouseState = MaterialSkin.MouseState.HOVER
        Me.LblEmail.Name = "MaterialLabel5"
        Me.LblEmail.Size = New System.Drawing.Size(51, 19)
        Me.LblEmail.TabIndex = 17
        Me.LblEmail.Text = "Email Adress:"
        '
        'MaterialLabel6
        '
        Me.MaterialLabel6.AutoSize = True
        Me.MaterialLabel6.Depth = 0
        Me.MaterialLabel6.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel6.Location = New System.Drawing.Point(12, 113)
        Me.MaterialLabel6.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel6.Name = "MaterialLabel6"
        Me.MaterialLabel6.Size = New System.Drawing.Size(90, 19)
        Me.MaterialLabel6.TabIndex = 18
        Me.MaterialLabel6.Text = "Description:"
        '
        'TxtDescription
        '
        Me.TxtDescription.Depth = 0
        Me.TxtDescription.Hint = ""
        Me.TxtDescription.Location = New System.Drawing.Point(108, 113)
        Me.TxtDescription.MaxLength = 32767
        Me.TxtDescription.MouseState = MaterialSkin.MouseState.HOVER
        Me.TxtDescription.Name = "txtDescription"
        Me.TxtDescription.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TxtDescription.SelectedText = ""
        Me.TxtDescription.SelectionLength = 0
        Me.TxtDescription.SelectionStart = 0
        Me.TxtDescription.Size = New System.Drawing.Size(547, 23)
        Me.TxtDescription.TabIndex = 0
        Me.TxtDescription.TabStop = False
        Me.TxtDescription.UseSystemPasswordChar = False
        '
        'TxtEmail
        '
        Me.TxtEmail.Depth = 0
        Me.TxtEmail.Hint = ""
        Me.TxtEmail.Location = New System.Drawing.Point(108, 299)
        Me.TxtEmail.MaxLength = 32767
        Me.TxtEmail.MouseState = MaterialSkin.MouseState.HOVER
        Me.TxtEmail.Name = "txtEmail"
        Me.TxtEmail.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TxtEmail.SelectedText = ""
        Me.TxtEmail.SelectionLength = 0
        Me.TxtEmail.SelectionStart = 0
        Me.TxtEmail.Size = New System.Drawing.Size(547, 23)
        Me.TxtEmail.TabIndex = 6
        Me.TxtEmail.TabStop = False
        Me.TxtEmail.UseSystemPasswordChar = False
        '
        'txtPassword
        '
        Me.txtPassword.Depth = 0
        Me.txtPassword.Hint = ""
        Me.txtPassword.Location = New System.Drawing.Point(108, 232)
        Me.txtPassword.MaxLength = 32767
        Me.txtPassword.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtPassword.SelectedText = ""
        Me.txtPassword.SelectionLength = 0
        Me.txtPassword.SelectionStart = 0
        Me.txtPassword.Size = New System.Drawing.Size(462, 23)
        Me.txtPassword.TabIndex = 4
        Me.txtPassword.TabStop = False
        Me.txtPassword.UseSystemPasswordChar = False
        '
        'TxtUsername
        '
        Me.TxtUsername.Depth = 0
        Me.TxtUsername.Hint = ""
        Me.TxtUsername.Location = New System.Drawing.Point(108, 193)
        Me.TxtUsername.MaxLength = 32767
        Me.TxtUsername.MouseState = MaterialSkin.MouseState.HOVER
        Me.TxtUsername.Name = "txtUsername"
        Me.TxtUsername.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TxtUsername.SelectedText = ""
        Me.TxtUsername.SelectionLength = 0
        Me.TxtUsername.SelectionStart = 0
        Me.TxtUsername.Size = New System.Drawing.Size(547, 23)
        Me.TxtUsername.TabIndex = 3
        Me.TxtUsername.TabStop = False
        Me.TxtUsername.UseSystemPasswordChar = False
        '
        'TxtUrl
        '
        Me.TxtUrl.Depth = 0
        Me.TxtUrl.Hint = ""
        Me.TxtUrl.Location = New System.Drawing.Point(108, 155)
        Me.TxtUrl.MaxLength = 32767
        Me.TxtUrl.MouseState = MaterialSkin.MouseState.HOVER
        Me.TxtUrl.Name = "txtURL"
        Me.TxtUrl.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TxtUrl.SelectedText = ""
        Me.TxtUrl.SelectionLength = 0
        Me.TxtUrl.SelectionStart = 0
        Me.TxtUrl.Size = New System.Drawing.Size(432, 23)
        Me.TxtUrl.TabIndex = 2
        Me.TxtUrl.TabStop = False
        Me.TxtUrl.Text = "http://"
        Me.TxtUrl.UseSystemPasswordChar = False
        '
        'TxtId
        '
        Me.TxtId.Depth = 0
        Me.TxtId.Enabled = False
        Me.TxtId.Hint = ""
        Me.TxtId.Location = New System.Drawing.Point(108, 78)
        Me.TxtId.MaxLength = 32767
        Me.TxtId.MouseState = MaterialSkin.MouseState.HOVER
        Me.TxtId.Name = "txtID"
        Me.TxtId.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.TxtId.SelectedText = ""
        Me.TxtId.SelectionLength = 0
        Me.TxtId.SelectionStart = 0
        Me.TxtId.Size = New System.Drawing.Size(547, 23)
        Me.TxtId.TabIndex = 1
        Me.TxtId.TabStop = False
        Me.TxtId.Text = "auto"
        Me.TxtId.UseSystemPasswordChar = False
        '
        'BtnGenerate
        '
        Me.BtnGenerate.AutoSize = True
        Me.BtnGenerate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnGenerate.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnGenerate.Depth = 0
        Me.BtnGenerate.Icon = Nothing
        Me.BtnGenerate.Location = New System.Drawing.Point(576, 224)
        Me.BtnGenerate.MouseState = MaterialSkin.MouseState.HOVER
        Me.BtnGenerate.Name = "MaterialRaisedButton1"
        Me.BtnGenerate.Primary = True
        Me.BtnGenerate.Size = New System.Drawing.Size(79, 36)
        Me.BtnGenerate.TabIndex = 25
        Me.BtnGenerate.Text = "SELECT"
        Me.BtnGenerate.UseVisualStyleBackColor = True
        '
        'LblHint
        '
        Me.LblHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LblHint.AutoSize = True
        Me.LblHint.Depth = 0
        Me.LblHint.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.LblHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblHint.Location = New System.Drawing.Point(12, 489)
        Me.LblHint.MouseState = MaterialSkin.MouseState.HOVER
        Me.LblHint.Name = "lblHint"
        Me.LblHint.Size = New System.Drawing.Size(467, 19)
        Me.LblHint.TabIndex = 26
        Me.LblHint.Text = "When having a problem with fields above, tick checkbox:"
        '
        'CheckShowPassword
        '
        Me.CheckShowPassword.AutoSize = True
        Me.CheckShowPassword.Depth = 0
        Me.CheckShowPassword.Font = New System.Drawing.Font("Roboto", 10.0!)
        Me.CheckShowPassword.Location = New System.Drawing.Point(108, 261)
        Me.CheckShowPassword.Margin = New System.Windows.Forms.Padding(0)
        Me.CheckShowPassword.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.CheckShowPassword.MouseState = MaterialSkin.MouseState.HOVER
        Me.CheckShowPassword.Name = "MaterialCheckBox1"
        Me.CheckShowPassword.Ripple = True
        Me.CheckShowPassword.Size = New System.Drawing.Size(127, 30)
        Me.CheckShowPassword.TabIndex = 5
        Me.CheckShowPassword.Text = "Show password"
        Me.CheckShowPassword.UseVisualStyleBackColor = True
        '
        'BtnSelectSite
        '
        Me.BtnSelectSite.AutoSize = True
        Me.BtnSelectSite.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BtnSelectSite.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnSelectSite.Depth = 0
        Me.BtnSelectSite.Icon = Nothing
        Me.BtnSelectSite.Location = New System.Drawing.Point(554, 147)
        Me.BtnSelectSite.MouseState = MaterialSkin.MouseState.HOVER
        Me.BtnSelectSite.Name = "MaterialRaisedButton2"
        Me.BtnSelectSite.Primary = True
        Me.BtnSelectSite.Size = New System.Drawing.Size(101, 36)
        Me.BtnSelectSite.TabIndex = 28
        Me.BtnSelectSite.Text = "Select <<"
        Me.BtnSelectSite.UseVisualStyleBackColor = True
        '
        'LblNotes
        '
        Me.LblNotes.AutoSize = True
        Me.LblNotes.Depth = 0
        Me.LblNotes.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.LblNotes.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LblNotes.Location = New System.Drawing.Point(12, 340)
        Me.LblNotes.MouseState = MaterialSkin.MouseState.HOVER
        Me.LblNotes.Name = "MaterialLabel7"
        Me.LblNotes.Size = New System.Drawing.Size(54, 19)
        Me.LblNotes.TabIndex = 30
        Me.LblNotes.Text = "Other:"
        '
        'TxtNotes
        '
        Me.TxtNotes.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.TxtNotes.Location = New System.Drawing.Point(108, 340)
        Me.TxtNotes.Multiline = True
        Me.TxtNotes.Name = "txtNotes"
        Me.TxtNotes.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TxtNotes.Size = New System.Drawing.Size(547, 118)
        Me.TxtNotes.TabIndex = 7
        '
        'frmPasswordRecord
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 532)
        Me.Controls.Add(Me.TxtNotes)
        Me.Controls.Add(Me.LblNotes)
        Me.Controls.Add(Me.BtnSelectSite)
        Me.Controls.Add(Me.CheckShowPassword)
        Me.Controls.Add(Me.LblHint)
        Me.Controls.Add(Me.BtnGenerate)
        Me.Controls.Add(Me.TxtId)
        Me.Controls.Add(Me.TxtUrl)
        Me.Controls.Add(Me.TxtUsername)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.TxtEmail)
        Me.Controls.Add(Me.TxtDescription)
        Me.Controls.Add(Me.MaterialLabel6)
        Me.Controls.Add(Me.LblEmail)
        Me.Controls.Add(Me.MaterialLabel4)
        Me.Controls.Add(Me.MaterialLabel3)
        Me.Controls.Add(Me.LblUrl)
        Me.Controls.Add(Me.LblId)
        Me.Controls.Add(Me.BtnCancel)
        Me.Controls.Add(Me.BtnConfirm)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPasswordRecord"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Password record"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents BtnConfirm As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents LblId As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LblUrl As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel4 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents LblEmail As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel6 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TxtDescription As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents TxtEmail As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents txtPassword As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents TxtUsername As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents TxtUrl As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents TxtId As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents BtnGenerate As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents LblHint As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents CheckShowPassword As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents BtnSelectSite As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents LblNotes As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents TxtNotes As System.Windows.Forms.TextBox
End Class
