<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmPremium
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

    Friend WithEvents lv1 As MaterialSkin.Controls.MaterialListView
    Friend WithEvents ColumnHeader3 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader4 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents btnGet As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents btnClose As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents btnCode As MaterialSkin.Controls.MaterialRaisedButton
    Friend WithEvents lblTrial As MaterialSkin.Controls.MaterialLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim ListViewItem1 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Personal Upgrade", "One time payment", "One time payment"}, -1)
        Dim ListViewItem2 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Personal Renewal", "One time payment", "One time payment"}, -1)
        Dim ListViewItem3 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Company Upgrade", "One time payment", "One time payment"}, -1)
        Dim ListViewItem4 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"1 Year Personal", "$198 (Approx.)", "per annum"}, -1)
        Dim ListViewItem5 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"3 Year Personal", "$520 (Approx.)", "every 3 years"}, -1)
        Dim ListViewItem6 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"5 Year Personal", "$520 (Approx.)", "One time payment"}, -1)
        Dim ListViewItem7 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"10 Year Personal", "One time payment", "$938 (Approx.)"}, -1)
        Dim ListViewItem8 As System.Windows.Forms.ListViewItem = New System.Windows.Forms.ListViewItem(New String() {"Company Renewal", "$1,240 (Approx.)", "per annum"}, -1)
        Me.lv1 = New MaterialSkin.Controls.MaterialListView()
        Me.ColumnHeader3 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader5 = New System.Windows.Forms.ColumnHeader()
        Me.btnGet = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.btnClose = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.btnCode = New MaterialSkin.Controls.MaterialRaisedButton()
        Me.lblTrial = New MaterialSkin.Controls.MaterialLabel()
        Me.SuspendLayout()
        '
        'lv1
        '
        Me.lv1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lv1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.lv1.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader3, Me.ColumnHeader4, Me.ColumnHeader5})
        Me.lv1.Depth = 0
        Me.lv1.Font = New System.Drawing.Font("Roboto", 24.0!)
        Me.lv1.FullRowSelect = True
        Me.lv1.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.lv1.Items.AddRange(New System.Windows.Forms.ListViewItem() {ListViewItem1, ListViewItem2, ListViewItem3, ListViewItem4, ListViewItem5, ListViewItem6, ListViewItem7, ListViewItem8})
        Me.lv1.Location = New System.Drawing.Point(12, 76)
        Me.lv1.MouseLocation = New System.Drawing.Point(-1, -1)
        Me.lv1.MouseState = MaterialSkin.MouseState.OUT
        Me.lv1.Name = "lv1"
        Me.lv1.OwnerDraw = True
        Me.lv1.Size = New System.Drawing.Size(675, 389)
        Me.lv1.TabIndex = 1
        Me.lv1.UseCompatibleStateImageBehavior = False
        Me.lv1.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader3
        '
        Me.ColumnHeader3.Text = "Payment Type"
        Me.ColumnHeader3.Width = 368
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = "Payment Interval"
        Me.ColumnHeader4.Width = 128
        '
        'ColumnHeader5
        '
        Me.ColumnHeader5.Text = "Price"
        Me.ColumnHeader5.Width = 183
        '
        'btnGet
        '
        Me.btnGet.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGet.AutoSize = True
        Me.btnGet.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnGet.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnGet.Depth = 0
        Me.btnGet.Icon = Nothing
        Me.btnGet.Location = New System.Drawing.Point(499, 476)
        Me.btnGet.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnGet.Name = "btnGet"
        Me.btnGet.Primary = True
        Me.btnGet.Size = New System.Drawing.Size(188, 36)
        Me.btnGet.TabIndex = 2
        Me.btnGet.Text = "Buy Premium"
        Me.btnGet.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.AutoSize = True
        Me.btnClose.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.Depth = 0
        Me.btnClose.Icon = Nothing
        Me.btnClose.Location = New System.Drawing.Point(375, 476)
        Me.btnClose.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Primary = True
        Me.btnClose.Size = New System.Drawing.Size(118, 36)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Go Back"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnCode
        '
        Me.btnCode.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCode.AutoSize = True
        Me.btnCode.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.btnCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCode.Depth = 0
        Me.btnCode.Icon = Nothing
        Me.btnCode.Location = New System.Drawing.Point(12, 476)
        Me.btnCode.MouseState = MaterialSkin.MouseState.HOVER
        Me.btnCode.Name = "btnCode"
        Me.btnCode.Primary = True
        Me.btnCode.Size = New System.Drawing.Size(251, 36)
        Me.btnCode.TabIndex = 4
        Me.btnCode.Text = "Enter Premium Code / Re-Activate"
        Me.btnCode.UseVisualStyleBackColor = True
        '
        'lblTrial
        '
        Me.lblTrial.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTrial.AutoSize = True
        Me.lblTrial.Cursor = System.Windows.Forms.Cursors.Hand
        Me.lblTrial.Depth = 0
        Me.lblTrial.Font = New System.Drawing.Font("Roboto", 11.0!)
        Me.lblTrial.ForeColor = System.Drawing.Color.FromArgb(CType(CType(222, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.lblTrial.Location = New System.Drawing.Point(445, 521)
        Me.lblTrial.MouseState = MaterialSkin.MouseState.HOVER
        Me.lblTrial.Name = "lblTrial"
        Me.lblTrial.Size = New System.Drawing.Size(242, 19)
        Me.lblTrial.TabIndex = 32
        Me.lblTrial.Text = "Activate 30 Day Personal Trial"
        '
        'frmPremium
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(699, 553)
        Me.Controls.Add(Me.lblTrial)
        Me.Controls.Add(Me.btnCode)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnGet)
        Me.Controls.Add(Me.lv1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmPremium"
        Me.Sizable = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Premium Upgrade"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
