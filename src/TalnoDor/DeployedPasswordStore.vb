Imports System.Security.Cryptography

Public NotInheritable Class DeployedPasswordStore

#Region "Variables"

    ''' <summary>
    ''' SyncDeployedPasswords replaces this list as a whole, and the indexes given to
    ''' GetDeployedPassword refer to its current contents.
    ''' </summary>
    Public Shared _deployedPasswords As New List(Of DeployedPassword)
    ''' <summary>
    ''' TryUnlock sets this to the decrypted private key text; while it is empty the store counts as
    ''' locked and GetDeployedPassword returns Nothing.
    ''' </summary>
    Public Shared _decryptedVault As String = String.Empty

#End Region

#Region "Constructors"
#End Region

#Region "Functions"

    ''' <summary>
    ''' Syncs the online data
    ''' </summary>
    Public Shared Sub SyncDeployedPasswords()

        ' Runs only for a logged-in user with deploy features on; a reply without the success
        ' marker, or any exception, leaves the previous list in place.
        Try
            If AppState._currentUser IsNot Nothing Then
                If AppState._currentUser.DeployFeaturesEnabled Then
                    Dim requestString As String = "SyncData.php?APIKey=" & My.Settings.OnlineSyncKey
                    Dim requestValue As String
                    requestValue = CryptoService.GetRequest(StringResolver.ResolveString(-1111923968) & "Script.php?" & requestString, String.Empty)
                    If requestValue.StartsWith(StringResolver.ResolveString(-1111924530)) Then
                        Dim requestResponse As String = requestValue.Substring(3) ' STRIP SUCCESS STRING OFF
                        _deployedPasswords = JsonHelper.Deserialize(Of List(Of DeployedPassword))(requestResponse)
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Both keys are escaped for the query; the reply, or the error prefix plus the exception text,
    ''' goes back to the caller.
    ''' </summary>
    Public Shared Function ResetSyncKey(ByVal NewSyncKey As String) As String

        Dim requestString As String = "ResetSync.php?APIKey=" & Uri.EscapeDataString(My.Settings.OnlineSyncKey) & "&SyncKey=" & Uri.EscapeDataString(NewSyncKey)
        Return CryptoService.GetRequest(StringResolver.ResolveString(-1111923968) & "Script.php?" & requestString, StringResolver.ResolveString(-1111924469))

    End Function

    ''' <summary>
    ''' Encrypts one item for a recipient: a random integer key and three random salt strings are
    ''' each RSA-encrypted under the recipient's public key, the item's JSON is encrypted with them,
    ''' and all of it is sent as one query.
    ''' </summary>
    Public Shared Function UploadPassword(ByVal Email As String, ByVal PublicKeyBase64 As String, ByVal Pass As PasswordItem) As String

        Dim AES As AesCipher
        Dim RandKey As Integer = PasswordGenerator.NextRandom(20000, 90000)

        Dim kp As New Keypair
        ' Base64 uses '+', which query decoding turns into a space, so spaces are turned back
        ' before the key is loaded.
        kp.PublicKeyData(PublicKeyBase64.Replace(" "c, "+"c))
        PublicKeyBase64 = kp.PublicKey

        Dim userSalt As String = PasswordGenerator.GeneratePassword(PasswordGenerator.NextRandom(26, 36), True)
        Dim targetSalt As String = PasswordGenerator.GeneratePassword(PasswordGenerator.NextRandom(26, 36), True)
        Dim targetLargeSalt As String = PasswordGenerator.GeneratePassword(PasswordGenerator.NextRandom(26, 36), True)

        Dim userSaltString = RsaCrypto.EncryptText(userSalt, PublicKeyBase64).ToBase64String
        Dim targetSaltString = RsaCrypto.EncryptText(targetSalt, PublicKeyBase64).ToBase64String
        Dim targetLargeSaltString = RsaCrypto.EncryptText(targetLargeSalt, PublicKeyBase64).ToBase64String
        Dim randomKeyString = RsaCrypto.EncryptText(RandKey.ToString, PublicKeyBase64).ToBase64String

        ' GetDeployedPassword must rebuild the cipher with these values in the same roles: large
        ' salt, key and user salt here, target salt for Encrypt.
        AES = New AesCipher(targetLargeSalt, RandKey, userSalt)

        Dim targetItemJson As String = JsonHelper.Serialize(Pass)
        Dim encryptedItemJson As String = AES.Encrypt(targetItemJson, targetSalt)

        ' Every value is escaped because base64 text holds '+', '/' and '='.
        Dim request As String = "DeployPassword.php?APIKey=" & Uri.EscapeDataString(My.Settings.OnlineSyncKey) & "&DeployEmail=" & Uri.EscapeDataString(Email) & "&DeploySaltTarget=" & Uri.EscapeDataString(targetSaltString) & "&DeploySaltUser=" & Uri.EscapeDataString(userSaltString) & "&DeploySaltLarge=" & Uri.EscapeDataString(targetLargeSaltString) & "&DeployRandomKey=" & Uri.EscapeDataString(randomKeyString) & "&DeployPasswordItem=" & Uri.EscapeDataString(encryptedItemJson)

        Return CryptoService.GetRequest(StringResolver.ResolveString(-1111923968) & "Script.php?" & request, StringResolver.ResolveString(-1111924469))

    End Function

    ''' <summary>
    ''' retrieves a password that has been deployed to this account given the index in the list
    ''' </summary>
    ''' <param name="Index">The index of the deployed password list</param>
    Public Shared Function GetDeployedPassword(ByVal Index As Integer) As PasswordItem

        Try

            If _decryptedVault = String.Empty Then
                Return Nothing
            End If

            ' An index outside the list throws and ends in the Catch, giving Nothing.
            Dim DeployedPass As DeployedPassword = _deployedPasswords(Index)

            ' The getters are read by position: the first holds the user salt, the second the
            ' large salt, the third the target salt and the fourth the random key, matching the
            ' order UploadPassword sends them in.
            Dim saltUserCipher As Byte() = Convert.FromBase64String(DeployedPass.GetEncryptedIv().Replace(" "c, "+"c))
            Dim saltLargeCipher As Byte() = Convert.FromBase64String(DeployedPass.GetEncryptedSalt().Replace(" "c, "+"c))
            Dim saltTargetCipher As Byte() = Convert.FromBase64String(DeployedPass.GetEncryptedPassword().Replace(" "c, "+"c))
            Dim randomKeyCipher As Byte() = Convert.FromBase64String(DeployedPass.GetEncryptedIterations().Replace(" "c, "+"c))

            Dim userSalt As CipherBlob = RsaCrypto.DecryptBytes(saltUserCipher, _decryptedVault)
            Dim largeSalt As CipherBlob = RsaCrypto.DecryptBytes(saltLargeCipher, _decryptedVault)
            Dim targetSalt As CipherBlob = RsaCrypto.DecryptBytes(saltTargetCipher, _decryptedVault)
            Dim randomKey As CipherBlob = RsaCrypto.DecryptBytes(randomKeyCipher, _decryptedVault)

            Dim uSalt As String = userSalt.GetUnicodeString
            Dim lSalt As String = largeSalt.GetUnicodeString
            Dim tSalt As String = targetSalt.GetUnicodeString
            ' A decrypted key that is not a number throws here, so a wrong private key also yields
            ' Nothing.
            Dim rKey As Integer = CInt(randomKey.GetUnicodeString)

            Dim cipher As String = DeployedPass.GetEncryptedPasswordData().Replace(" "c, "+"c)

            ' Same argument order as in UploadPassword, so the same cipher settings are rebuilt.
            Dim AES As New AesCipher(lSalt, rKey, uSalt)

            Dim json As String = AES.Decrypt(cipher, tSalt)
            Return JsonHelper.Deserialize(Of PasswordItem)(json)

        Catch ex As Exception
            ' A bad index, wrong key, bad base64 or bad JSON all give Nothing, so the caller
            ' cannot tell them apart.
            Return Nothing
        End Try


    End Function

    ''' <summary>
    ''' Tests if the decryption password for asymmetric storage is correct. 
    ''' </summary>
    ''' <param name="Pass">The decryption password</param>
    Public Shared Function TryUnlock(ByVal Pass As String) As Boolean

        ' Tries both ciphers, the one named by the CryptoAlgorithm setting first; a password
        ' counts as right only when the decrypted text contains Term, and that text then becomes
        ' _decryptedVault.
        Try
            If AppState._currentUser IsNot Nothing Then
                If AppState._currentUser.DeployFeaturesEnabled Then
                    Dim PrivateKey As String = AppState._currentUser.DeployPrivateKeyEncrypted.Replace(" "c, "+"c)
                    Dim Term As String = StringResolver.ResolveString(-1111942859)

                    If My.Settings.CryptoAlgorithm = "AES + Feistel" Then
                        ' The round count is shared by every NorsaLor user in the process and must
                        ' match the count used when the private key was encrypted.
                        NorsaLor.CryptoSettings.FeistelRounds = 24
                        ' The salt, large salt and 50000 iterations must also match that
                        ' encryption; note they differ from AppConstants.Iterations, which is
                        ' 60000.
                        Dim sc As New NorsaLor.StringCryptor(Pass, AppConstants.Salt, AppConstants.LargeSalt, 50000)

                        ' A wrong password is judged by the missing Term; if DecryptString throws
                        ' instead, the outer Catch returns False without trying AES.
                        Dim testDC As String = sc.DecryptString(PrivateKey)
                        If Not testDC.Contains(Term) Then
                            Dim aes As New AesCipher
                            testDC = aes.Decrypt(PrivateKey, Pass)
                            If testDC.Contains(Term) Then
                                _decryptedVault = testDC
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            _decryptedVault = testDC
                            Return True
                        End If

                    Else
                        ' The same test in the other order: AES first, then the Feistel cryptor
                        ' with the same settings as above.
                        Dim aes As New AesCipher
                        Dim testDC As String = aes.Decrypt(PrivateKey, Pass)
                        If Not testDC.Contains(Term) Then
                            NorsaLor.CryptoSettings.FeistelRounds = 24
                            Dim sc As New NorsaLor.StringCryptor(Pass, AppConstants.Salt, AppConstants.LargeSalt, 50000)

                            testDC = sc.DecryptString(PrivateKey)
                            If testDC.Contains(Term) Then
                                _decryptedVault = testDC
                                Return True
                            Else
                                Return False
                            End If
                        Else
                            _decryptedVault = testDC
                            Return True
                        End If

                    End If


                End If
            End If
        Catch ex As Exception

        End Try

        ' Reached when no user is logged in, deploy features are off, or any step threw.
        Return False

    End Function
#End Region

End Class
