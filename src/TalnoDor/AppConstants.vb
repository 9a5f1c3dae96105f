Public NotInheritable Class AppConstants

    Private Shared Feistel_Key As String = "JDUK-FKAB-87CM-5GQM-XPTM"

    Private Shared Feistel_Rounds As Integer = 60000

    Private Shared AES_Key As String = "thequickbrownfoxjumpsoverthelazydog"

    ''' <summary>
    ''' The default large salt (initialization vector) of a database
    ''' </summary>
    Public Shared ReadOnly Property LargeSalt As String
        Get
            Return Feistel_Key
        End Get
    End Property

    ''' <summary>
    ''' The default salt of a database
    ''' </summary>
    Public Shared ReadOnly Property Salt As String
        Get
            Return AES_Key
        End Get
    End Property

    ''' <summary>
    ''' The default iteration count of a database
    ''' </summary>
    Public Shared ReadOnly Property Iterations As Integer
        Get
            Return Feistel_Rounds
        End Get
    End Property

End Class
