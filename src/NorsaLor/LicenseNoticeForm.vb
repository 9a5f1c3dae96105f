''' <summary>
''' The notice shown when the library runs under an evaluation licence
''' </summary>
Friend Class LicenseNoticeForm
    Inherits Form

    ''' <summary>
    ''' Initializes the notice: a label and an OK button
    ''' </summary>
    Sub New()
        Me.Text = "NorsaLor Evaluation"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ClientSize = New Size(360, 130)

        Dim lblNotice As New Label With {
            .Text = "This copy of NorsaLor runs under an evaluation licence. It is meant for trying the library only; any other use needs a full licence.",
            .Location = New Point(12, 12),
            .Size = New Size(336, 70)}

        Dim btnOK As New Button With {
            .Text = "OK",
            .DialogResult = DialogResult.OK,
            .Location = New Point(273, 92),
            .Size = New Size(75, 26)}

        Me.Controls.Add(lblNotice)
        Me.Controls.Add(btnOK)
        Me.AcceptButton = btnOK
    End Sub

End Class
