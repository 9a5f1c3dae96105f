<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmNewDatabase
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
        Me.components = New System.ComponentModel.Container()
        Me.MaterialLabel1 = New MaterialSkin.Controls.MaterialLabel()
        Me.txtPath = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.txtPass = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.txtPassConfirm = New MaterialSkin.Controls.MaterialSingleLineTextField()
        Me.MaterialLabel3 = New MaterialSkin.Controls.MaterialLabel()
        Me.btnCreate = New MaterialSkin.Controls.MaterialFlatButton()
        Me.btnCancel = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblHint = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialCheckBox1 = New MaterialSkin.Controls.MaterialCheckBox()
        Me.rbLocal = New MaterialSkin.Controls.MaterialRadioButton()
        Me.rbOnline = New MaterialSkin.Controls.MaterialRadioButton()
        Me.MaterialLabel4 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialLabel5 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialLabel6 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialRaisedButton1 = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.tmrAPI = New System.Windows.Forms.Timer(Me.components)
        Me.btnEnableOnline = New MaterialSkin.Controls.MaterialFlatButton()
        Me.SuspendLayout()
        '
        'MaterialLabel1
        '
        Me.MaterialLabel1.AutoSize = True
        Me.MaterialLabel1.Depth = 0
        Me.MaterialLabel1.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 11.0!)
        Me.MaterialLabel1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel1.Location = New System.Drawing.Point(12, 89)
        Me.MaterialLabel1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel1.Name = StringResolver.ResolveString(-1111923175)
        Me.MaterialLabel1.Size = New System.Drawing.Size(117, 19)
        Me.MaterialLabel1.TabIndex = 0
        Me.MaterialLabel1.Text = StringResolver.ResolveString(-1111922093)
        '
        'txtPath
        '
        Me.txtPath.Depth = 0
        Me.txtPath.Hint = ""
        Me.txtPath.Location = New System.Drawing.Point(154, 88)
        Me.txtPath.MaxLength = 32767
        Me.txtPath.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtPath.Name = StringResolver.ResolveString(-1111933325)
        Me.txtPath.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtPath.SelectedText = ""
        Me.txtPath.SelectionLength = 0
        Me.txtPath.SelectionStart = 0
        Me.txtPath.Size = New System.Drawing.Size(484, 23)
        Me.txtPath.TabIndex = 1
        Me.txtPath.TabStop = False
        Me.txtPath.UseSystemPasswordChar = False
        '
        'txtPass
        '
        Me.txtPass.Depth = 0
        Me.txtPass.Hint = ""
        Me.txtPass.Location = New System.Drawing.Point(154, 126)
        Me.txtPass.MaxLength = 32767
        Me.txtPass.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtPass.Name = StringResolver.ResolveString(-1111921090)
        Me.txtPass.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtPass.SelectedText = ""
        Me.txtPass.SelectionLength = 0
        Me.txtPass.SelectionStart = 0
        Me.txtPass.Size = New System.Drawing.Size(484, 23)
        Me.txtPass.TabIndex = 4
        Me.txtPass.TabStop = False
        Me.txtPass.UseSystemPasswordChar = False
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.AutoSize = True
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(12, 127)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = StringResolver.ResolveString(-1111922739)
        Me.MaterialLabel2.Size = New System.Drawing.Size(129, 19)
        Me.MaterialLabel2.TabIndex = 3
        Me.MaterialLabel2.Text = StringResolver.ResolveString(-1111920197)
        '
        'txtPassConfirm
        '
        Me.txtPassConfirm.Depth = 0
        Me.txtPassConfirm.Hint = ""
        Me.txtPassConfirm.Location = New System.Drawing.Point(154, 160)
        Me.txtPassConfirm.MaxLength = 32767
        Me.txtPassConfirm.MouseState = MaterialSkin.MouseState.HOVER
        Me.txtPassConfirm.Name = StringResolver.ResolveString(-1111921043)
        Me.txtPassConfirm.PasswordChar = Global.Microsoft.VisualBasic.ChrW(0)
        Me.txtPassConfirm.SelectedText = ""
        Me.txtPassConfirm.SelectionLength = 0
        Me.txtPassConfirm.SelectionStart = 0
        Me.txtPassConfirm.Size = New System.Drawing.Size(484, 23)
        Me.txtPassConfirm.TabIndex = 6
        Me.txtPassConfirm.TabStop = False
        Me.txtPassConfirm.UseSystemPasswordChar = False
        '
        'MaterialLabel3
        '
        Me.MaterialLabel3.AutoSize = True
        Me.MaterialLabel3.Depth = 0
        Me.MaterialLabel3.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 11.0!)
        Me.MaterialLabel3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel3.Location = New System.Drawing.Point(12, 162)
        Me.MaterialLabel3.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel3.Name = StringResolver.ResolveString(-1111922806)
        Me.MaterialLabel3.Size = New System.Drawing.Size(136, 19)
        Me.MaterialLabel3.TabIndex = 5
        Me.MaterialLabel3.Text = StringResolver.ResolveString(-1111921130)
        '
        'btnCreate
        '
        Me.btnCreate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCreate.AutoSize = True
        Me.btnCreate.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCreate.Depth = 0
        Me.btnCreate.Enabled = False
        Me.btnCreate.Icon = Nothing
        Me.btnCreate.Location = New System.Drawing.Point(422, 326)
        Me.btnCreate.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCreate.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCreate.Name = StringResolver.ResolveString(-1111933339)
        Me.btnCreate.Primary = False
        Me.btnCreate.Size = New System.Drawing.Size(144, 36)
        Me.btnCreate.TabIndex = 7
        Me.btnCreate.Text = StringResolver.ResolveString(-1111933419)
        Me.btnCreate.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.AutoSize = True
        Me.btnCancel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCancel.Depth = 0
        Me.btnCancel.Icon = Nothing
        Me.btnCancel.Location = New System.Drawing.Point(574, 326)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnCancel.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCancel.Name = StringResolver.ResolveString(-1111920676)
        Me.btnCancel.Primary = False
        Me.btnCancel.Size = New System.Drawing.Size(73, 36)
        Me.btnCancel.TabIndex = 8
        Me.btnCancel.Text = StringResolver.ResolveString(-1111922869)
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'lblHint
        '
        Me.lblHint.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblHint.Depth = 0
        Me.lblHint.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 11.0!)
        Me.lblHint.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblHint.Location = New System.Drawing.Point(12, 319)
        Me.lblHint.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblHint.Name = StringResolver.ResolveString(-1111923380)
        Me.lblHint.Size = New System.Drawing.Size(396, 49)
        Me.lblHint.TabIndex = 10
        Me.lblHint.Text = StringResolver.ResolveString(-1111933377)
        Me.lblHint.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'MaterialCheckBox1
        '
        Me.MaterialCheckBox1.AutoSize = True
        Me.MaterialCheckBox1.Checked = True
        Me.MaterialCheckBox1.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MaterialCheckBox1.Depth = 0
        Me.MaterialCheckBox1.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 10.0!)
        Me.MaterialCheckBox1.Location = New System.Drawing.Point(154, 283)
        Me.MaterialCheckBox1.Margin = New System.Windows.Forms.Padding(0)
        Me.MaterialCheckBox1.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.MaterialCheckBox1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialCheckBox1.Name = StringResolver.ResolveString(-1111917126)
        Me.MaterialCheckBox1.Ripple = True
        Me.MaterialCheckBox1.Size = New System.Drawing.Size(151, 30)
        Me.MaterialCheckBox1.TabIndex = 11
        Me.MaterialCheckBox1.Text = StringResolver.ResolveString(-1111932987)
        Me.MaterialCheckBox1.UseVisualStyleBackColor = True
        '
        'rbLocal
        '
        Me.rbLocal.AutoSize = True
        Me.rbLocal.Checked = True
        Me.rbLocal.Depth = 0
        Me.rbLocal.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 10.0!)
        Me.rbLocal.Location = New System.Drawing.Point(154, 242)
        Me.rbLocal.Margin = New System.Windows.Forms.Padding(0)
        Me.rbLocal.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.rbLocal.MouseState = MaterialSkin.MouseState.HOVER
        Me.rbLocal.Name = StringResolver.ResolveString(-1111928225)
        Me.rbLocal.Ripple = True
        Me.rbLocal.Size = New System.Drawing.Size(130, 30)
        Me.rbLocal.TabIndex = 12
        Me.rbLocal.TabStop = True
        Me.rbLocal.Text = StringResolver.ResolveString(-1111928239)
        Me.rbLocal.UseVisualStyleBackColor = True
        '
        'rbOnline
        '
        Me.rbOnline.AutoSize = True
        Me.rbOnline.Depth = 0
        Me.rbOnline.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 10.0!)
        Me.rbOnline.Location = New System.Drawing.Point(293, 242)
        Me.rbOnline.Margin = New System.Windows.Forms.Padding(0)
        Me.rbOnline.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.rbOnline.MouseState = MaterialSkin.MouseState.HOVER
        Me.rbOnline.Name = StringResolver.ResolveString(-1111928189)
        Me.rbOnline.Ripple = True
        Me.rbOnline.Size = New System.Drawing.Size(118, 30)
        Me.rbOnline.TabIndex = 13
        Me.rbOnline.Text = StringResolver.ResolveString(-1111928142)
        Me.rbOnline.UseVisualStyleBackColor = True
        '
        'MaterialLabel4
        '
        Me.MaterialLabel4.AutoSize = True
        Me.MaterialLabel4.Depth = 0
        Me.MaterialLabel4.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 11.0!)
        Me.MaterialLabel4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel4.Location = New System.Drawing.Point(12, 247)
        Me.MaterialLabel4.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel4.Name = StringResolver.ResolveString(-1111920242)
        Me.MaterialLabel4.Size = New System.Drawing.Size(72, 19)
        Me.MaterialLabel4.TabIndex = 14
        Me.MaterialLabel4.Text = StringResolver.ResolveString(-1111932947)
        '
        'MaterialLabel5
        '
        Me.MaterialLabel5.AutoSize = True
        Me.MaterialLabel5.Depth = 0
        Me.MaterialLabel5.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 11.0!)
        Me.MaterialLabel5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel5.Location = New System.Drawing.Point(12, 287)
        Me.MaterialLabel5.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel5.Name = StringResolver.ResolveString(-1111933027)
        Me.MaterialLabel5.Size = New System.Drawing.Size(79, 19)
        Me.MaterialLabel5.TabIndex = 15
        Me.MaterialLabel5.Text = StringResolver.ResolveString(-1111933050)
        '
        'MaterialLabel6
        '
        Me.MaterialLabel6.AutoSize = True
        Me.MaterialLabel6.Depth = 0
        Me.MaterialLabel6.Font = New System.Drawing.Font(StringResolver.ResolveString(-1111923100), 11.0!)
        Me.MaterialLabel6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel6.Location = New System.Drawing.Point(12, 203)
        Me.MaterialLabel6.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel6.Name = StringResolver.ResolveString(-1111921072)
        Me.MaterialLabel6.Size = New System.Drawing.Size(78, 19)
        Me.MaterialLabel6.TabIndex = 16
        Me.MaterialLabel6.Text = StringResolver.ResolveString(-1111921027)
        '
        'MaterialRaisedButton1
        '
        Me.MaterialRaisedButton1.AutoSize = True
        Me.MaterialRaisedButton1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MaterialRaisedButton1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MaterialRaisedButton1.Depth = 0
        Me.MaterialRaisedButton1.Icon = Nothing
        Me.MaterialRaisedButton1.Location = New System.Drawing.Point(154, 195)
        Me.MaterialRaisedButton1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialRaisedButton1.Name = StringResolver.ResolveString(-1111920980)
        Me.MaterialRaisedButton1.Primary = True
        Me.MaterialRaisedButton1.Size = New System.Drawing.Size(271, 36)
        Me.MaterialRaisedButton1.TabIndex = 17
        Me.MaterialRaisedButton1.Text = StringResolver.ResolveString(-1111922907)
        Me.MaterialRaisedButton1.UseVisualStyleBackColor = True
        '
        'tmrAPI
        '
        Me.tmrAPI.Interval = 2000
        '
        'btnEnableOnline
        '
        Me.btnEnableOnline.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEnableOnline.AutoSize = True
        Me.btnEnableOnline.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnEnableOnline.Depth = 0
        Me.btnEnableOnline.Icon = Nothing
        Me.btnEnableOnline.Location = New System.Drawing.Point(422, 239)
        Me.btnEnableOnline.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.btnEnableOnline.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnEnableOnline.Name = StringResolver.ResolveString(-1111931590)
        Me.btnEnableOnline.Primary = False
        Me.btnEnableOnline.Size = New System.Drawing.Size(197, 36)
        Me.btnEnableOnline.TabIndex = 18
        Me.btnEnableOnline.Text = StringResolver.ResolveString(-1111933002)
        Me.btnEnableOnline.UseVisualStyleBackColor = True
        Me.btnEnableOnline.Visible = False
        '
        'frmNewDatabase
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(651, 377)
        Me.Controls.Add(Me.btnEnableOnline)
        Me.Controls.Add(Me.MaterialRaisedButton1)
        Me.Controls.Add(Me.MaterialLabel6)
        Me.Controls.Add(Me.MaterialLabel5)
        Me.Controls.Add(Me.MaterialLabel4)
        Me.Controls.Add(Me.rbOnline)
        Me.Controls.Add(Me.rbLocal)
        Me.Controls.Add(Me.MaterialCheckBox1)
        Me.Controls.Add(Me.lblHint)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnCreate)
        Me.Controls.Add(Me.txtPassConfirm)
        Me.Controls.Add(Me.MaterialLabel3)
        Me.Controls.Add(Me.txtPass)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.Controls.Add(Me.txtPath)
        Me.Controls.Add(Me.MaterialLabel1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = StringResolver.ResolveString(-1111933096)
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = StringResolver.ResolveString(-1111932328)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents MaterialLabel1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents txtPath As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents txtPass As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents txtPassConfirm As MaterialSkin.Controls.MaterialSingleLineTextField
    Friend WithEvents MaterialLabel3 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents btnCreate As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents btnCancel As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblHint As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialCheckBox1 As MaterialSkin.Controls.MaterialCheckBox
    Friend WithEvents rbLocal As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents rbOnline As MaterialSkin.Controls.MaterialRadioButton
    Friend WithEvents MaterialLabel4 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel5 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialLabel6 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialRaisedButton1 As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents tmrAPI As System.Windows.Forms.Timer
    Friend WithEvents btnEnableOnline As MaterialSkin.Controls.MaterialFlatButton
End Class
