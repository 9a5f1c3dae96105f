Imports System.IO
Imports System.Security.Cryptography

Public NotInheritable Class FileWiper

#Region "Variables"


#End Region

#Region "Constructors"

    Public Shared Sub WipeFile(ByVal FilePath As String)

        Try
            If File.Exists(FilePath) Then
                If My.Settings.FileWipePasses <= 0 Then
                    File.Delete(FilePath)
                    Return
                End If

                File.SetAttributes(FilePath, FileAttributes.Normal)

                Dim fileInfo As New FileInfo(FilePath)
                Dim sectors As Double = Math.Ceiling(fileInfo.Length / 512)
                Dim dummyBuffer As Byte() = New Byte(511) {}
                Dim cryptoRNG As New RNGCryptoServiceProvider()
                Using stream As New FileStream(FilePath, FileMode.Open)
                    For pass As Integer = 0 To My.Settings.FileWipePasses - 1
                        stream.Position = 0

                        For sector As Integer = 0 To sectors - 1
                            cryptoRNG.GetBytes(dummyBuffer)
                            stream.Write(dummyBuffer, 0, dummyBuffer.Length)
                        Next
                    Next
                    stream.SetLength(0)
                End Using

                Dim dt As New DateTime(2037, 1, 1, 0, 0, 0)
                File.SetCreationTime(FilePath, dt)
                File.SetLastAccessTime(FilePath, dt)
                File.SetLastWriteTime(FilePath, dt)

                File.Delete(FilePath)
            End If
        Catch ex As Exception
            Throw
        End Try

    End Sub

#End Region

#Region "Functions"
#End Region

#Region "Subs"
#End Region

End Class
