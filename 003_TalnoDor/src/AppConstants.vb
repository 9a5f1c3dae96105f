Public NotInheritable Class AppConstants

    Private Shared Feistel_Key As String = "JDUK-FKAB-87CM-5GQM-XPTM"

    Private Shared Feistel_Rounds As Integer = 60000

    Private Shared AES_Key As String = "thequickbrownfoxjumpsoverthelazydog"

End Class
