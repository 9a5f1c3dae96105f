Namespace My.Resources

    ''' <summary>
    ''' The program's resources. The art is a blank placeholder made here; the texts are plain English.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private _appIcon As Icon

        Private Function Blank(ByVal size As Integer) As Bitmap
            Return New Bitmap(size, size)
        End Function

        Friend ReadOnly Property AppIcon As Icon
            Get
                If _appIcon Is Nothing Then _appIcon = Icon.FromHandle(Blank(32).GetHicon())
                Return _appIcon
            End Get
        End Property

        Friend ReadOnly Property AppLogo As Bitmap
            Get
                Return Blank(128)
            End Get
        End Property

        Friend ReadOnly Property dialog_error As Bitmap
            Get
                Return Blank(48)
            End Get
        End Property

        Friend ReadOnly Property dialog_key As Bitmap
            Get
                Return Blank(48)
            End Get
        End Property

        Friend ReadOnly Property InfoIcon As Bitmap
            Get
                Return Blank(48)
            End Get
        End Property

        Friend ReadOnly Property QuestionIcon As Bitmap
            Get
                Return Blank(48)
            End Get
        End Property

        Friend ReadOnly Property store As Bitmap
            Get
                Return Blank(128)
            End Get
        End Property

        Friend ReadOnly Property premiumlogo As Bitmap
            Get
                Return Blank(128)
            End Get
        End Property

        Friend ReadOnly Property icon_xp_os__edge_20785 As Bitmap
            Get
                Return Blank(64)
            End Get
        End Property

        Friend Const ActiveUser As String = "Opening the deployment of a password for the active user."
        Friend Const Dev As String = "Deployment"
        Friend Const CreateNew As String = "Create new"
        Friend Const CreatingNew As String = "Creating a new password string."
        Friend Const PasswordStringCannotBeEmpty As String = "The password string cannot be empty."
        Friend Const InvalidPasswordStringEntered As String = "An invalid password string was entered."
        Friend Const Validating As String = "Validating the recipient."
        Friend Const Lock As String = "Lock"
        Friend Const PasswordString As String = "Password string for "
        Friend Const ValidPWString As String = "The password string is valid."
        Friend Const InvalidPWString As String = "The password string is invalid."
        Friend Const BeginPasswordDeployment As String = "Beginning the password deployment."
        Friend Const DeloySuccess As String = "Success"
        Friend Const PasswordDeployed As String = "The password was deployed."
        Friend Const ErrorDeployingPW As String = "Error deploying the password."

    End Module

End Namespace
