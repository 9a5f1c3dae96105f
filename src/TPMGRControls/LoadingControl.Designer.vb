<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LoadingControl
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(LoadingControl))
        Me.pb1 = New Bunifu.Framework.UI.BunifuCircleProgressbar()
        Me.lblStatus = New Bunifu.Framework.UI.BunifuCustomLabel()
        Me.tmrMessageChanger = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'pb1
        '
        Me.pb1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.pb1.animated = True
        Me.pb1.animationIterval = 5
        Me.pb1.animationSpeed = 50
        Me.pb1.BackColor = System.Drawing.Color.Transparent
        Me.pb1.BackgroundImage = CType(resources.GetObject("pb1.BackgroundImage"), System.Drawing.Image)
        Me.pb1.Font = New System.Drawing.Font("Microsoft Sans Serif", 26.25!)
        Me.pb1.ForeColor = System.Drawing.Color.SeaGreen
        Me.pb1.LabelVisible = False
        Me.pb1.LineProgressThickness = 8
        Me.pb1.LineThickness = 5
        Me.pb1.Location = New System.Drawing.Point(187, 9)
        Me.pb1.Margin = New System.Windows.Forms.Padding(10, 9, 10, 9)
        Me.pb1.MaxValue = 100
        Me.pb1.Name = "pb1"
        Me.pb1.ProgressBackColor = System.Drawing.Color.Gainsboro
        Me.pb1.ProgressColor = System.Drawing.Color.SeaGreen
        Me.pb1.Size = New System.Drawing.Size(150, 150)
        Me.pb1.TabIndex = 0
        Me.pb1.Value = 25
        '
        'lblStatus
        '
        Me.lblStatus.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblStatus.Font = New System.Drawing.Font("Century Gothic", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblStatus.Location = New System.Drawing.Point(0, 222)
        Me.lblStatus.Name = "lblStatus"
        Me.lblStatus.Size = New System.Drawing.Size(527, 66)
        Me.lblStatus.TabIndex = 5
        Me.lblStatus.Text = "Please wait while Lanrevan's Password Manager processes current operation."
        Me.lblStatus.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tmrMessageChanger
        '
        Me.tmrMessageChanger.Enabled = True
        Me.tmrMessageChanger.Interval = 5000
        '
        'LoadingControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblStatus)
        Me.Controls.Add(Me.pb1)
        Me.Name = "LoadingControl"
        Me.Size = New System.Drawing.Size(524, 297)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents lblStatus As Bunifu.Framework.UI.BunifuCustomLabel
    Friend WithEvents tmrMessageChanger As System.Windows.Forms.Timer
    Public WithEvents pb1 As Bunifu.Framework.UI.BunifuCircleProgressbar
End Class
