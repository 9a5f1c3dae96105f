<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmTelemetrySettings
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmTelemetrySettings))
        Me.lblTitle1 = New MaterialSkin.Controls.MaterialLabel()
        Me.lblGUID = New MaterialSkin.Controls.MaterialLabel()
        Me.ChangeGuidButton = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblInfo1 = New MaterialSkin.Controls.MaterialLabel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MaterialLabel2 = New MaterialSkin.Controls.MaterialLabel()
        Me.lblTitle2 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialFlatButton1 = New MaterialSkin.Controls.MaterialFlatButton()
        Me.lblInfo2 = New MaterialSkin.Controls.MaterialLabel()
        Me.MaterialDivider1 = New MaterialSkin.Controls.MaterialDivider()
        Me.MaterialDivider2 = New MaterialSkin.Controls.MaterialDivider()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle1
        '
        Me.lblTitle1.AutoSize = True
        Me.lblTitle1.Depth = 0
        Me.lblTitle1.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblTitle1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTitle1.Location = New System.Drawing.Point(13, 255)
        Me.lblTitle1.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblTitle1.Name = "lblTitle1"
        Me.lblTitle1.Size = New System.Drawing.Size(190, 19)
        Me.lblTitle1.TabIndex = 2
        Me.lblTitle1.Text = "User Identification String"
        '
        'lblGUID
        '
        Me.lblGUID.AutoSize = True
        Me.lblGUID.Depth = 0
        Me.lblGUID.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblGUID.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblGUID.Location = New System.Drawing.Point(13, 283)
        Me.lblGUID.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblGUID.Name = "lblGUID"
        Me.lblGUID.Size = New System.Drawing.Size(85, 19)
        Me.lblGUID.TabIndex = 3
        Me.lblGUID.Text = "Loading..."
        '
        'ChangeGuidButton
        '
        Me.ChangeGuidButton.AutoSize = True
        Me.ChangeGuidButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ChangeGuidButton.Depth = 0
        Me.ChangeGuidButton.Icon = Nothing
        Me.ChangeGuidButton.Location = New System.Drawing.Point(482, 275)
        Me.ChangeGuidButton.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.ChangeGuidButton.MouseState = MaterialSkin.MouseState.HOVER
        Me.ChangeGuidButton.Name = "ChangeGuidButton"
        Me.ChangeGuidButton.Primary = False
        Me.ChangeGuidButton.Size = New System.Drawing.Size(78, 36)
        Me.ChangeGuidButton.TabIndex = 4
        Me.ChangeGuidButton.Text = "Change"
        Me.ChangeGuidButton.UseVisualStyleBackColor = True
        '
        'lblInfo1
        '
        Me.lblInfo1.Depth = 0
        Me.lblInfo1.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblInfo1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfo1.Location = New System.Drawing.Point(13, 317)
        Me.lblInfo1.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblInfo1.Name = "lblInfo1"
        Me.lblInfo1.Size = New System.Drawing.Size(547, 87)
        Me.lblInfo1.TabIndex = 12
        Me.lblInfo1.Text = resources.GetString("lblInfo1.Text")
        Me.lblInfo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox1
        '
        Me.PictureBox1.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox1.Image = CType(My.Resources.AppLogo, System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(17, 76)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(146, 146)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'MaterialLabel2
        '
        Me.MaterialLabel2.Depth = 0
        Me.MaterialLabel2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.MaterialLabel2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialLabel2.Location = New System.Drawing.Point(174, 76)
        Me.MaterialLabel2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialLabel2.Name = "MaterialLabel2"
        Me.MaterialLabel2.Size = New System.Drawing.Size(386, 146)
        Me.MaterialLabel2.TabIndex = 21
        Me.MaterialLabel2.Text = resources.GetString("MaterialLabel2.Text")
        Me.MaterialLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTitle2
        '
        Me.lblTitle2.AutoSize = True
        Me.lblTitle2.Depth = 0
        Me.lblTitle2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblTitle2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTitle2.Location = New System.Drawing.Point(13, 430)
        Me.lblTitle2.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblTitle2.Name = "lblTitle2"
        Me.lblTitle2.Size = New System.Drawing.Size(83, 19)
        Me.lblTitle2.TabIndex = 23
        Me.lblTitle2.Text = "Send Report"
        '
        'MaterialFlatButton1
        '
        Me.MaterialFlatButton1.AutoSize = True
        Me.MaterialFlatButton1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MaterialFlatButton1.Depth = 0
        Me.MaterialFlatButton1.Icon = Nothing
        Me.MaterialFlatButton1.Location = New System.Drawing.Point(17, 455)
        Me.MaterialFlatButton1.Margin = New System.Windows.Forms.Padding(4, 6, 4, 6)
        Me.MaterialFlatButton1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialFlatButton1.Name = "MaterialFlatButton1"
        Me.MaterialFlatButton1.Primary = False
        Me.MaterialFlatButton1.Size = New System.Drawing.Size(405, 36)
        Me.MaterialFlatButton1.TabIndex = 25
        Me.MaterialFlatButton1.Text = "Send Error & Usage Report"
        Me.MaterialFlatButton1.UseVisualStyleBackColor = True
        '
        'lblInfo2
        '
        Me.lblInfo2.Depth = 0
        Me.lblInfo2.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblInfo2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblInfo2.Location = New System.Drawing.Point(13, 497)
        Me.lblInfo2.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblInfo2.Name = "lblInfo2"
        Me.lblInfo2.Size = New System.Drawing.Size(547, 67)
        Me.lblInfo2.TabIndex = 26
        Me.lblInfo2.Text = resources.GetString("lblInfo2.Text")
        Me.lblInfo2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'MaterialDivider1
        '
        Me.MaterialDivider1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaterialDivider1.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialDivider1.Depth = 0
        Me.MaterialDivider1.Location = New System.Drawing.Point(0, 228)
        Me.MaterialDivider1.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialDivider1.Name = "MaterialDivider1"
        Me.MaterialDivider1.Size = New System.Drawing.Size(575, 10)
        Me.MaterialDivider1.TabIndex = 27
        Me.MaterialDivider1.Text = "MaterialDivider1"
        '
        'MaterialDivider2
        '
        Me.MaterialDivider2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.MaterialDivider2.BackColor = System.Drawing.Color.FromArgb(CType(CType(31, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.MaterialDivider2.Depth = 0
        Me.MaterialDivider2.Location = New System.Drawing.Point(0, 407)
        Me.MaterialDivider2.MouseState = MaterialSkin.MouseState.HOVER
        Me.MaterialDivider2.Name = "MaterialDivider2"
        Me.MaterialDivider2.Size = New System.Drawing.Size(575, 10)
        Me.MaterialDivider2.TabIndex = 28
        Me.MaterialDivider2.Text = "MaterialDivider2"
        '
        'frmTelemetrySettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(572, 588)
        Me.Controls.Add(Me.MaterialDivider2)
        Me.Controls.Add(Me.MaterialDivider1)
        Me.Controls.Add(Me.lblInfo2)
        Me.Controls.Add(Me.MaterialFlatButton1)
        Me.Controls.Add(Me.lblTitle2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.MaterialLabel2)
        Me.Controls.Add(Me.lblInfo1)
        Me.Controls.Add(Me.ChangeGuidButton)
        Me.Controls.Add(Me.lblGUID)
        Me.Controls.Add(Me.lblTitle1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmTelemetrySettings"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Telemetry Settings"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblGUID As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents ChangeGuidButton As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblInfo1 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents MaterialLabel2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents lblTitle2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialFlatButton1 As MaterialSkin.Controls.MaterialFlatButton
    Friend WithEvents lblInfo2 As MaterialSkin.Controls.MaterialLabel
    Friend WithEvents MaterialDivider1 As MaterialSkin.Controls.MaterialDivider
    Friend WithEvents MaterialDivider2 As MaterialSkin.Controls.MaterialDivider
End Class
