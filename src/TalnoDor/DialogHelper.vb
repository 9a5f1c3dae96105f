Imports MaterialSkin

''' <summary>
''' Dialogs and small text helpers shared by the forms.
''' </summary>
Public NotInheritable Class DialogHelper

    ''' <summary>
    ''' Shows a message in frmMessageBox.
    ''' </summary>
    ''' <param name="owner">The form that owns the message</param>
    ''' <param name="text">The message</param>
    ''' <param name="title">The title; the product name when empty</param>
    ''' <param name="infoOnly">True hides Cancel, so the message only informs</param>
    ''' <param name="image">The image shown beside the message; the information icon when Nothing</param>
    ''' <returns>OK when confirmed, Cancel otherwise</returns>
    Public Shared Function ShowMessage(ByVal owner As Form, ByVal text As String, ByVal title As String, ByVal infoOnly As Boolean, ByVal image As Image) As DialogResult
        Dim box As New frmMessageBox
        box.Owner = owner
        box.MessageLabel.Text = text
        box.Text = If(title = String.Empty, Application.ProductName, title)
        box.IconPictureBox.Image = If(image, My.Resources.InfoIcon)
        box.BtnCancel.Visible = Not infoOnly
        Return box.ShowDialog()
    End Function

    ''' <summary>
    ''' Gives a hint label back its normal colour for the current theme.
    ''' </summary>
    Public Shared Sub ClearValidationMsg(ByVal label As Label)
        If MaterialSkinManager.Instance.Theme = MaterialSkinManager.Themes.DARK Then
            label.ForeColor = Color.Transparent
        Else
            label.ForeColor = Color.Black
        End If
    End Sub

    ''' <summary>
    ''' Runs a worker thread's control work on the form's own thread. Once the user has closed the
    ''' form its window is gone, Invoke would throw, and the work runs on the worker as before.
    ''' </summary>
    Public Shared Sub OnFormThread(ByVal form As Form, ByVal work As Action)
        If form.IsHandleCreated AndAlso form.InvokeRequired Then form.Invoke(work) Else work()
    End Sub

    ''' <summary>
    ''' Reads a control value on the form's own thread, as OnFormThread does its work.
    ''' </summary>
    Public Shared Function OnFormThread(Of T)(ByVal form As Form, ByVal work As Func(Of T)) As T
        Return If(form.IsHandleCreated AndAlso form.InvokeRequired, CType(form.Invoke(work), T), work())
    End Function

    ''' <summary>
    ''' Formats a date as text, by default as yyyy-MM-dd HH:mm:ss.
    ''' </summary>
    Public Shared Function FormatDate(ByVal value As Date, Optional ByVal format As String = "yyyy-MM-dd HH:mm:ss") As String
        Return value.ToString(format, Globalization.CultureInfo.InvariantCulture)
    End Function

    ''' <summary>
    ''' Keeps the date part of a formatted date.
    ''' </summary>
    Public Shared Function CutString(ByVal text As String) As String
        Return text.Split(" "c)(0)
    End Function

    ''' <summary>
    ''' Splits a command line into the program and its arguments.
    ''' </summary>
    ''' <param name="command">The command line; the program may be quoted</param>
    ''' <param name="arguments">Receives the arguments</param>
    ''' <returns>The program</returns>
    Public Shared Function SplitCommand(ByVal command As String, ByRef arguments As String) As String
        command = command.Trim()
        Dim split As Integer
        If command.StartsWith("""") Then
            split = command.IndexOf(""""c, 1)
            If split < 0 Then split = command.Length
            arguments = If(split + 1 < command.Length, command.Substring(split + 1).Trim(), String.Empty)
            Return command.Substring(1, split - 1)
        End If
        split = command.IndexOf(" "c)
        If split < 0 OrElse IO.File.Exists(command) Then
            arguments = String.Empty
            Return command
        End If
        arguments = command.Substring(split + 1).Trim()
        Return command.Substring(0, split)
    End Function

    ''' <summary>
    ''' Returns the domain of an e-mail address.
    ''' </summary>
    Public Shared Function Get365Domain(ByVal email As String) As String
        Return email.Substring(email.IndexOf("@"c) + 1)
    End Function

    ''' <summary>
    ''' True when the user bought premium and it has not expired.
    ''' </summary>
    Public Shared Function IsPremium(ByVal user As User) As Boolean
        Return user IsNot Nothing AndAlso user.PremiumPurchased() AndAlso user.PremiumExpiration() > Now
    End Function

    ''' <summary>
    ''' Asks for a line of text with frmEnterPass, shown unmasked.
    ''' </summary>
    ''' <param name="result">Receives how the dialog was closed</param>
    ''' <returns>The text entered</returns>
    Public Shared Function ShowInputDialog(ByVal owner As Form, ByVal prompt As String, ByVal title As String, ByVal defaultText As String, ByRef result As DialogResult) As String
        Dim input As New frmEnterPass
        input.Owner = owner
        input.Text = If(title = String.Empty, Application.ProductName, title)
        input.PassLabel.Text = prompt
        input.PasswordBox.Text = defaultText
        input.AdvancedButton.Visible = False
        input.ShowPasswordCheck.Checked = True
        AddHandler input.Shown, Sub() input.PasswordBox.UseSystemPasswordChar = False
        result = input.ShowDialog()
        Return input.PasswordBox.Text
    End Function

End Class
