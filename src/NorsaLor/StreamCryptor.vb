Imports System.IO
Imports System.Threading

Public Class StreamCryptor


    Private thrdCrypt As Thread
    Private cipher As BlockCipher
    Private InitVector As Byte()

    ''' <summary>
    ''' Gets or sets the Input Stream
    ''' </summary>
    Public Property InputStream As Stream

    ''' <summary>
    ''' Gets or Sets the Output Stream
    ''' </summary>
    Public Property OutputStream As Stream

    ''' <summary>
    ''' Event that is raised to indicate the progress of the stream operation
    ''' </summary>
    ''' <param name="percentage">The percentage of completion</param>
    Public Event Progress(ByVal percentage As Int32)

    ''' <summary>
    ''' Event that is raised when the operation is complete, or has stopped on an error
    ''' </summary>
    Public Event Finished()

    ''' <summary>
    ''' Initializes a new StreamCryptor
    ''' </summary>
    ''' <param name="password">The Password to use for encryption/decryption</param>
    ''' <param name="salt">The salt to use for encryption/decryption</param>
    ''' <param name="init_vector">The Initialization Vector to use for encryption/decryption</param>
    ''' <param name="iterations">The iteration count to use for password generation</param>
    Sub New(password As String, salt As String, init_vector As String, iterations As Integer)

        cipher = New BlockCipher
        cipher.Initialize(password, salt, iterations)

        'Derive an Initialization Vector using the provided salt and init_vector
        InitVector = KeyDeriver.String2InitVector(16, init_vector, salt, iterations)
    End Sub

    ''' <summary>
    ''' Starts the encryption process
    ''' </summary>
    Public Sub StartEncrypt()

        If Not License.ValidateLicense() Then Throw New Exception("You must have a valid license to use NorsaLor")

        If License.LicenseOwner = "Evaluation" Then
            Dim eval As New LicenseNoticeForm
            eval.ShowDialog()
        End If


        If InputStream IsNot Nothing And OutputStream IsNot Nothing Then
            If thrdCrypt Is Nothing OrElse Not thrdCrypt.IsAlive Then
                thrdCrypt = New Thread(AddressOf Me.EncryptStream)
                thrdCrypt.Start()
            Else
                Throw New Exception("Async operation still running.")
            End If
        Else
            Throw New Exception("InputStream and OutputStream must specify a valid stream.")
        End If
    End Sub

    ''' <summary>
    ''' Starts the Decryption Process
    ''' </summary>
    Public Sub StartDecrypt()
        If Not License.ValidateLicense() Then Throw New Exception("You must have a valid license to use NorsaLor")

        If License.LicenseOwner = "Evaluation" Then
            Dim eval As New LicenseNoticeForm
            eval.ShowDialog()
        End If

        If InputStream IsNot Nothing And OutputStream IsNot Nothing Then
            If thrdCrypt Is Nothing OrElse Not thrdCrypt.IsAlive Then
                thrdCrypt = New Thread(AddressOf Me.DecryptStream)
                thrdCrypt.Start()
            Else
                Throw New Exception("Async operation still running.")
            End If
        Else
            Throw New Exception("InputStream and OutputStream must specify a valid stream.")
        End If
    End Sub

    ''' <summary>
    ''' Asynchronously encrypts the Input Stream to the output in chunks
    ''' </summary>
    Private Sub EncryptStream()

        'Initialize the Encryption Instance
        cipher.Plaintext = Nothing
        cipher.Initial_Vector = InitVector

        Try
            Try
                Dim chunk_size As Integer = 16
                Dim input_data As Byte()
                Dim streamLength As Long
                Dim bytesRead As Int32 = 0

                ReDim input_data(chunk_size - 1)

                streamLength = Me.InputStream.Length

                Dim totalBytes As Long = 0

                bytesRead = Me.InputStream.Read(input_data, 0, chunk_size - 1)
                Do While bytesRead > 0
                    totalBytes += bytesRead

                    'Copy to cipher.Plaintext
                    If bytesRead = chunk_size Then
                        cipher.Plaintext = input_data
                    Else
                        ReDim cipher.Plaintext(bytesRead - 1)
                        Array.Copy(input_data, cipher.Plaintext, bytesRead)
                    End If

                    cipher.PlaintextLength = bytesRead
                    cipher.Encrypt()
                    Me.OutputStream.Write(cipher.Ciphertext.ToArray, 0, cipher.Ciphertext.Count)

                    'Fire the Progress Event
                    RaiseEvent Progress(CalculatePercentComplete(totalBytes, streamLength))

                    bytesRead = Me.InputStream.Read(input_data, 0, chunk_size - 1)

                Loop
            Finally
                'Close the streams
                Me.InputStream.Close()
                Me.OutputStream.Close()
            End Try
        Catch ex As Exception
            'A failed read, cipher or write ends the operation here: the streams are closed above and Finished is still raised
        End Try

        'Fire the Finished Event
        RaiseEvent Finished()

    End Sub

    ''' <summary>
    ''' Asynchronously decrypts the Input Stream to the output in chunks
    ''' </summary>
    Private Sub DecryptStream()

        'Initialize the Decryption Instance
        cipher.Plaintext = Nothing
        cipher.Initial_Vector = InitVector

        Try
            Try
                Dim chunk_size As Integer = 16
                Dim input_data As Byte()
                Dim streamLength As Long
                Dim bytesRead As Int32 = 0

                ReDim input_data(chunk_size - 1)

                streamLength = Me.InputStream.Length

                Dim totalBytes As Long = 0

                bytesRead = Me.InputStream.Read(input_data, 0, chunk_size)
                Do While bytesRead > 0
                    totalBytes += bytesRead

                    'Copy to cipher.Plaintext
                    If bytesRead = chunk_size Then
                        cipher.Plaintext = input_data
                    Else
                        ReDim cipher.Plaintext(bytesRead - 1)
                        Array.Copy(input_data, cipher.Plaintext, bytesRead)
                    End If

                    cipher.PlaintextLength = bytesRead
                    cipher.Decrypt()
                    Me.OutputStream.Write(cipher.Ciphertext.ToArray, 0, cipher.Ciphertext.Count)

                    'Fire the Progress Event
                    RaiseEvent Progress(CalculatePercentComplete(totalBytes, streamLength))

                    bytesRead = Me.InputStream.Read(input_data, 0, chunk_size)

                Loop
            Finally
                'Close the streams
                Me.InputStream.Close()
                Me.OutputStream.Close()
            End Try
        Catch ex As Exception
            'A failed read, cipher or write ends the operation here: the streams are closed above and Finished is still raised
        End Try

        'Fire the Finished Event
        RaiseEvent Finished()

    End Sub

    ''' <summary>
    ''' Calculates the percent complete of a stream operation
    ''' </summary>
    ''' <param name="bytesRead">The current bytes read</param>
    ''' <param name="totalLength">The total length</param>
    Private Function CalculatePercentComplete(ByVal bytesRead As Long, ByVal totalLength As Long) As Double
        Dim perc As Double = (bytesRead / totalLength) * 100
        perc = Math.Round(perc, 2)
        Return perc
    End Function

End Class
