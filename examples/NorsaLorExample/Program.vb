''' <summary>
''' Shows what a caller of NorsaLor sees: with placeholder licence values every cryptor refuses with its message
''' </summary>
Module Program

    Sub Main()
        NorsaLor.License.LicenseOwner = "Example Licensee"
        NorsaLor.License.LicenseKey = "YOUR-LICENSE-KEY"
        Console.WriteLine("Licence valid: " & NorsaLor.License.ValidateLicense())

        Try
            NorsaLor.CryptoSettings.FeistelRounds = 24
            Dim sc As New NorsaLor.StringCryptor("password", "salt", "init vector", 1000)
            Console.WriteLine("Encrypted: " & sc.EncryptString("Hello, world"))
        Catch ex As Exception
            Console.WriteLine("Refused: " & ex.Message)
        End Try
    End Sub

End Module
