Imports System.Text

''' <summary>
''' Holds one byte array and returns it as raw bytes, UTF-16 little-endian text or Base64, always
''' reading the same stored array.
''' </summary>
Public NotInheritable Class CipherBlob

    Private _data As Byte()

#Region "Constructors"

    Public Sub New(ByVal Data As Byte())

        ' Keeps the caller's array by reference, so later changes to it show in all three outputs.
        _data = Data

    End Sub

#End Region

#Region "Functions"

    Public Function GetBytes() As Byte()

        Return _data

    End Function

    Public Function GetUnicodeString() As String

        Dim encoding As New UnicodeEncoding
        Return encoding.GetString(_data)

    End Function

    Public Function ToBase64String() As String

        Return Convert.ToBase64String(_data)

    End Function

#End Region

End Class
