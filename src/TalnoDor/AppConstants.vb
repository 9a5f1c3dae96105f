Public NotInheritable Class AppConstants

    Private Shared DefaultLargeSalt As String = "JDUK-FKAB-87CM-5GQM-XPTM"

    Private Shared DefaultIterations As Integer = 60000

    Private Shared DefaultSalt As String = "thequickbrownfoxjumpsoverthelazydog"

    ''' <summary>
    ''' The default large salt (initialization vector) of a database
    ''' </summary>
    Public Shared ReadOnly Property LargeSalt As String
        Get
            Return DefaultLargeSalt
        End Get
    End Property

    ''' <summary>
    ''' The default salt of a database
    ''' </summary>
    Public Shared ReadOnly Property Salt As String
        Get
            Return DefaultSalt
        End Get
    End Property

    ''' <summary>
    ''' The default iteration count of a database
    ''' </summary>
    Public Shared ReadOnly Property Iterations As Integer
        Get
            Return DefaultIterations
        End Get
    End Property

End Class
